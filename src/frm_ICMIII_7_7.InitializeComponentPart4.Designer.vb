Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form


    'Wichtig: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frm_ICMIII_7_7))
        Me.muxc_ActualValueC1.TabIndex = 436
        '
        'muxc_UdCorrection_0_ActualValue
        '
        Me.muxc_UdCorrection_0_ActualValue.Location = New System.Drawing.Point(768, 139)
        Me.muxc_UdCorrection_0_ActualValue.Name = "muxc_UdCorrection_0_ActualValue"
        Me.muxc_UdCorrection_0_ActualValue.pbExpandControlButtonVisible = False
        Me.muxc_UdCorrection_0_ActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_UdCorrection_0_ActualValue.pbUserChangedControlSettings = False
        Me.muxc_UdCorrection_0_ActualValue.piControlLargeWidth = 210
        Me.muxc_UdCorrection_0_ActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 210
        Me.muxc_UdCorrection_0_ActualValue.psControlName = "Multiplexer"
        Me.muxc_UdCorrection_0_ActualValue.Size = New System.Drawing.Size(210, 25)
        Me.muxc_UdCorrection_0_ActualValue.TabIndex = 276
        '
        'muxc_ADCSelectActualValueC1
        '
        Me.muxc_ADCSelectActualValueC1.Location = New System.Drawing.Point(4, 38)
        Me.muxc_ADCSelectActualValueC1.Name = "muxc_ADCSelectActualValueC1"
        Me.muxc_ADCSelectActualValueC1.pbExpandControlButtonVisible = False
        Me.muxc_ADCSelectActualValueC1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ADCSelectActualValueC1.pbUserChangedControlSettings = False
        Me.muxc_ADCSelectActualValueC1.piControlLargeWidth = 240
        Me.muxc_ADCSelectActualValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 240
        Me.muxc_ADCSelectActualValueC1.psControlName = "Multiplexer"
        Me.muxc_ADCSelectActualValueC1.Size = New System.Drawing.Size(240, 25)
        Me.muxc_ADCSelectActualValueC1.TabIndex = 436
        '
        'muxc_OptExtD14_OptSigSel
        '
        Me.muxc_OptExtD14_OptSigSel.Location = New System.Drawing.Point(720, 568)
        Me.muxc_OptExtD14_OptSigSel.Name = "muxc_OptExtD14_OptSigSel"
        Me.muxc_OptExtD14_OptSigSel.pbExpandControlButtonVisible = False
        Me.muxc_OptExtD14_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_OptExtD14_OptSigSel.pbUserChangedControlSettings = False
        Me.muxc_OptExtD14_OptSigSel.piControlLargeWidth = 190
        Me.muxc_OptExtD14_OptSigSel.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_OptExtD14_OptSigSel.psControlName = "Mux_OptExtension_LastOptOut"
        Me.muxc_OptExtD14_OptSigSel.Size = New System.Drawing.Size(190, 25)
        Me.muxc_OptExtD14_OptSigSel.TabIndex = 405
        '
        'muxc_ICM_D63_OptSigSel
        '
        Me.muxc_ICM_D63_OptSigSel.Location = New System.Drawing.Point(720, 544)
        Me.muxc_ICM_D63_OptSigSel.Name = "muxc_ICM_D63_OptSigSel"
        Me.muxc_ICM_D63_OptSigSel.pbExpandControlButtonVisible = False
        Me.muxc_ICM_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ICM_D63_OptSigSel.pbUserChangedControlSettings = False
        Me.muxc_ICM_D63_OptSigSel.piControlLargeWidth = 190
        Me.muxc_ICM_D63_OptSigSel.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_ICM_D63_OptSigSel.psControlName = "Mux_ICM_LastOptOut"
        Me.muxc_ICM_D63_OptSigSel.Size = New System.Drawing.Size(190, 25)
        Me.muxc_ICM_D63_OptSigSel.TabIndex = 404
        '
        'tbo_FiringSignalSynchronizationOffset
        '
        Me.tbo_FiringSignalSynchronizationOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FiringSignalSynchronizationOffset.Location = New System.Drawing.Point(947, 264)
        Me.tbo_FiringSignalSynchronizationOffset.Name = "tbo_FiringSignalSynchronizationOffset"
        Me.tbo_FiringSignalSynchronizationOffset.Size = New System.Drawing.Size(63, 20)
        Me.tbo_FiringSignalSynchronizationOffset.TabIndex = 262
        Me.tbo_FiringSignalSynchronizationOffset.Text = "0"
        Me.tbo_FiringSignalSynchronizationOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chk_ExpertMode
        '
        Me.chk_ExpertMode.AutoSize = True
        Me.chk_ExpertMode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_ExpertMode.Location = New System.Drawing.Point(1036, 333)
        Me.chk_ExpertMode.Name = "chk_ExpertMode"
        Me.chk_ExpertMode.Size = New System.Drawing.Size(85, 17)
        Me.chk_ExpertMode.TabIndex = 690
        Me.chk_ExpertMode.Text = "Expert mode"
        Me.chk_ExpertMode.UseVisualStyleBackColor = True
        '
        'chk_FiringSignalSynchronizationEnable
        '
        Me.chk_FiringSignalSynchronizationEnable.AutoSize = True
        Me.chk_FiringSignalSynchronizationEnable.Location = New System.Drawing.Point(1016, 266)
        Me.chk_FiringSignalSynchronizationEnable.Name = "chk_FiringSignalSynchronizationEnable"
        Me.chk_FiringSignalSynchronizationEnable.Size = New System.Drawing.Size(59, 17)
        Me.chk_FiringSignalSynchronizationEnable.TabIndex = 690
        Me.chk_FiringSignalSynchronizationEnable.Text = "Enable"
        Me.chk_FiringSignalSynchronizationEnable.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 624)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 687
        Me.Label9.Text = "Ctrl En Delay"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(285, 621)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 688
        Me.Label10.Text = "µs"
        '
        'tbo_CtrlEnDelay
        '
        Me.tbo_CtrlEnDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_CtrlEnDelay.Location = New System.Drawing.Point(217, 621)
        Me.tbo_CtrlEnDelay.Name = "tbo_CtrlEnDelay"
        Me.tbo_CtrlEnDelay.Size = New System.Drawing.Size(62, 20)
        Me.tbo_CtrlEnDelay.TabIndex = 686
        Me.tbo_CtrlEnDelay.Text = "0"
        Me.tbo_CtrlEnDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(723, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(2, 18)
        Me.Label3.TabIndex = 682
        Me.Label3.Text = "Label51"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(715, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 2)
        Me.Label6.TabIndex = 681
        Me.Label6.Text = "Label15"
        '
        'lbl_InputAdder2Summand2
        '
        Me.lbl_InputAdder2Summand2.BackColor = System.Drawing.Color.Black
        Me.lbl_InputAdder2Summand2.Enabled = False
        Me.lbl_InputAdder2Summand2.Location = New System.Drawing.Point(559, 412)
        Me.lbl_InputAdder2Summand2.Name = "lbl_InputAdder2Summand2"
        Me.lbl_InputAdder2Summand2.Size = New System.Drawing.Size(10, 2)
        Me.lbl_InputAdder2Summand2.TabIndex = 680
        Me.lbl_InputAdder2Summand2.Text = "Label63"
        '
        'lbl_InputAdder1Summand2
        '
        Me.lbl_InputAdder1Summand2.BackColor = System.Drawing.Color.Black
        Me.lbl_InputAdder1Summand2.Enabled = False
        Me.lbl_InputAdder1Summand2.Location = New System.Drawing.Point(561, 113)
        Me.lbl_InputAdder1Summand2.Name = "lbl_InputAdder1Summand2"
        Me.lbl_InputAdder1Summand2.Size = New System.Drawing.Size(10, 2)
        Me.lbl_InputAdder1Summand2.TabIndex = 679
        Me.lbl_InputAdder1Summand2.Text = "Label63"
        '
        'lbl_OutputC1C2C3
        '
        Me.lbl_OutputC1C2C3.BackColor = System.Drawing.Color.Black
        Me.lbl_OutputC1C2C3.Enabled = False
        Me.lbl_OutputC1C2C3.Location = New System.Drawing.Point(559, 61)
        Me.lbl_OutputC1C2C3.Name = "lbl_OutputC1C2C3"
        Me.lbl_OutputC1C2C3.Size = New System.Drawing.Size(2, 352)
        Me.lbl_OutputC1C2C3.TabIndex = 678
        Me.lbl_OutputC1C2C3.Text = "Label51"
        '
        'tbo_ZeroCrossingModulationShiftValue
        '
        Me.tbo_ZeroCrossingModulationShiftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ZeroCrossingModulationShiftValue.Location = New System.Drawing.Point(1056, 308)
        Me.tbo_ZeroCrossingModulationShiftValue.Name = "tbo_ZeroCrossingModulationShiftValue"
        Me.tbo_ZeroCrossingModulationShiftValue.Size = New System.Drawing.Size(63, 20)
        Me.tbo_ZeroCrossingModulationShiftValue.TabIndex = 262
        Me.tbo_ZeroCrossingModulationShiftValue.Text = "0"
        Me.tbo_ZeroCrossingModulationShiftValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cc_ZeroCrossingModulation
        '
        Me.cc_ZeroCrossingModulation.Location = New System.Drawing.Point(910, 306)
        Me.cc_ZeroCrossingModulation.Name = "cc_ZeroCrossingModulation"
        Me.cc_ZeroCrossingModulation.pbchk_ComparatorActivated = True
        Me.cc_ZeroCrossingModulation.pbDetectUserChangedControlSettingsEnabled = True
        Me.cc_ZeroCrossingModulation.pbUserChangedControlSettings = False
        Me.cc_ZeroCrossingModulation.pdComparatorOffThreshold = 0R
        Me.cc_ZeroCrossingModulation.pdComparatorOnThreshold = 0R
        Me.cc_ZeroCrossingModulation.pdMaxVoltValue = 11.0R
        Me.cc_ZeroCrossingModulation.pdMinVoltValue = -11.0R
        Me.cc_ZeroCrossingModulation.piControlFrameColorForLiveView = 0
        Me.cc_ZeroCrossingModulation.piControlSizeWidthWhenControlExpanded = 130
        Me.cc_ZeroCrossingModulation.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.cc_ZeroCrossingModulation.psComparatorOffThresholdLabelText = "Off thresh."
        Me.cc_ZeroCrossingModulation.psComparatorOnThresholdLabelText = "On thresh."
        Me.cc_ZeroCrossingModulation.psControlName = "Zero Cross Modulation"
        Me.cc_ZeroCrossingModulation.Size = New System.Drawing.Size(130, 25)
        Me.cc_ZeroCrossingModulation.TabIndex = 675
        '
        'lbl_ZeroCrossModulation_Line
        '
        Me.lbl_ZeroCrossModulation_Line.BackColor = System.Drawing.Color.Black
        Me.lbl_ZeroCrossModulation_Line.Enabled = False
        Me.lbl_ZeroCrossModulation_Line.Location = New System.Drawing.Point(899, 318)
        Me.lbl_ZeroCrossModulation_Line.Name = "lbl_ZeroCrossModulation_Line"
        Me.lbl_ZeroCrossModulation_Line.Size = New System.Drawing.Size(160, 2)
        Me.lbl_ZeroCrossModulation_Line.TabIndex = 676
        Me.lbl_ZeroCrossModulation_Line.Text = "Label38"
        '
        'bl_UdCorrection_0_OutDesc
        '
        Me.bl_UdCorrection_0_OutDesc.AutoSize = True
        Me.bl_UdCorrection_0_OutDesc.Location = New System.Drawing.Point(1019, 131)
        Me.bl_UdCorrection_0_OutDesc.Name = "bl_UdCorrection_0_OutDesc"
        Me.bl_UdCorrection_0_OutDesc.Size = New System.Drawing.Size(79, 13)
        Me.bl_UdCorrection_0_OutDesc.TabIndex = 466
        Me.bl_UdCorrection_0_OutDesc.Text = "Ud Corr. 0° Out"
        '
        'bl_UdCorrection_0_Out
        '
        Me.bl_UdCorrection_0_Out.BackColor = System.Drawing.Color.Black
        Me.bl_UdCorrection_0_Out.Enabled = False
        Me.bl_UdCorrection_0_Out.Location = New System.Drawing.Point(1054, 114)
        Me.bl_UdCorrection_0_Out.Name = "bl_UdCorrection_0_Out"
        Me.bl_UdCorrection_0_Out.Size = New System.Drawing.Size(19, 2)
        Me.bl_UdCorrection_0_Out.TabIndex = 465
        Me.bl_UdCorrection_0_Out.Text = "Label38"
        '
        'lbl_OutputC3
        '
        Me.lbl_OutputC3.BackColor = System.Drawing.Color.Black
        Me.lbl_OutputC3.Enabled = False
        Me.lbl_OutputC3.Location = New System.Drawing.Point(550, 356)
        Me.lbl_OutputC3.Name = "lbl_OutputC3"
        Me.lbl_OutputC3.Size = New System.Drawing.Size(20, 2)
        Me.lbl_OutputC3.TabIndex = 464
        Me.lbl_OutputC3.Text = "Label63"
        '
        'lbl_OutputC2
        '
        Me.lbl_OutputC2.BackColor = System.Drawing.Color.Black
        Me.lbl_OutputC2.Enabled = False
        Me.lbl_OutputC2.Location = New System.Drawing.Point(550, 206)
        Me.lbl_OutputC2.Name = "lbl_OutputC2"
        Me.lbl_OutputC2.Size = New System.Drawing.Size(10, 2)
        Me.lbl_OutputC2.TabIndex = 464
        Me.lbl_OutputC2.Text = "Label63"
        '
        'lbl_OutputC1
        '
        Me.lbl_OutputC1.BackColor = System.Drawing.Color.Black
        Me.lbl_OutputC1.Enabled = False
        Me.lbl_OutputC1.Location = New System.Drawing.Point(551, 59)
        Me.lbl_OutputC1.Name = "lbl_OutputC1"
        Me.lbl_OutputC1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_OutputC1.TabIndex = 464
        Me.lbl_OutputC1.Text = "Label63"
        '
        'lbl_Adder2Summand2_1
        '
        Me.lbl_Adder2Summand2_1.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2Summand2_1.Enabled = False
        Me.lbl_Adder2Summand2_1.Location = New System.Drawing.Point(718, 410)
        Me.lbl_Adder2Summand2_1.Name = "lbl_Adder2Summand2_1"
        Me.lbl_Adder2Summand2_1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_Adder2Summand2_1.TabIndex = 463
        Me.lbl_Adder2Summand2_1.Text = "Label32"
        '
        'lbl_Adder1Summand2_1
        '
        Me.lbl_Adder1Summand2_1.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1Summand2_1.Enabled = False
        Me.lbl_Adder1Summand2_1.Location = New System.Drawing.Point(717, 113)
        Me.lbl_Adder1Summand2_1.Name = "lbl_Adder1Summand2_1"
        Me.lbl_Adder1Summand2_1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_Adder1Summand2_1.TabIndex = 463
        Me.lbl_Adder1Summand2_1.Text = "Label32"
        '
        'lbl_Adder2Summand2_2
        '
        Me.lbl_Adder2Summand2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2Summand2_2.Enabled = False
        Me.lbl_Adder2Summand2_2.Location = New System.Drawing.Point(736, 396)
        Me.lbl_Adder2Summand2_2.Name = "lbl_Adder2Summand2_2"
        Me.lbl_Adder2Summand2_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder2Summand2_2.TabIndex = 462
        Me.lbl_Adder2Summand2_2.Text = "Label33"
        '
        'lbl_Adder1Summand2_2
        '
        Me.lbl_Adder1Summand2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1Summand2_2.Enabled = False
        Me.lbl_Adder1Summand2_2.Location = New System.Drawing.Point(735, 100)
        Me.lbl_Adder1Summand2_2.Name = "lbl_Adder1Summand2_2"
        Me.lbl_Adder1Summand2_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder1Summand2_2.TabIndex = 462
        Me.lbl_Adder1Summand2_2.Text = "Label33"
        '
        'lbl_ADCSelectActualValueC3_2
        '
        Me.lbl_ADCSelectActualValueC3_2.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC3_2.Enabled = False
        Me.lbl_ADCSelectActualValueC3_2.Location = New System.Drawing.Point(250, 346)
        Me.lbl_ADCSelectActualValueC3_2.Name = "lbl_ADCSelectActualValueC3_2"
        Me.lbl_ADCSelectActualValueC3_2.Size = New System.Drawing.Size(2, 20)
        Me.lbl_ADCSelectActualValueC3_2.TabIndex = 461
        Me.lbl_ADCSelectActualValueC3_2.Text = "Label12"
        '
        'lbl_ADCSelectActualValueC3_1
        '
        Me.lbl_ADCSelectActualValueC3_1.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC3_1.Enabled = False
        Me.lbl_ADCSelectActualValueC3_1.Location = New System.Drawing.Point(240, 346)
        Me.lbl_ADCSelectActualValueC3_1.Name = "lbl_ADCSelectActualValueC3_1"
        Me.lbl_ADCSelectActualValueC3_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_ADCSelectActualValueC3_1.TabIndex = 460
        Me.lbl_ADCSelectActualValueC3_1.Text = "Label16"
        '
        'lbl_ADCSelectActualValueC2_2
        '
        Me.lbl_ADCSelectActualValueC2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC2_2.Enabled = False
        Me.lbl_ADCSelectActualValueC2_2.Location = New System.Drawing.Point(250, 198)
        Me.lbl_ADCSelectActualValueC2_2.Name = "lbl_ADCSelectActualValueC2_2"
        Me.lbl_ADCSelectActualValueC2_2.Size = New System.Drawing.Size(2, 20)
        Me.lbl_ADCSelectActualValueC2_2.TabIndex = 459
        Me.lbl_ADCSelectActualValueC2_2.Text = "Label12"
        '
        'lbl_ADCSelectActualValueC2_1
        '
        Me.lbl_ADCSelectActualValueC2_1.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC2_1.Enabled = False
        Me.lbl_ADCSelectActualValueC2_1.Location = New System.Drawing.Point(240, 198)
        Me.lbl_ADCSelectActualValueC2_1.Name = "lbl_ADCSelectActualValueC2_1"
        Me.lbl_ADCSelectActualValueC2_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_ADCSelectActualValueC2_1.TabIndex = 458
        Me.lbl_ADCSelectActualValueC2_1.Text = "Label16"
        '
        'lbl_ADCSelectActualValueC1_2
        '
        Me.lbl_ADCSelectActualValueC1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC1_2.Enabled = False
        Me.lbl_ADCSelectActualValueC1_2.Location = New System.Drawing.Point(250, 51)
        Me.lbl_ADCSelectActualValueC1_2.Name = "lbl_ADCSelectActualValueC1_2"
        Me.lbl_ADCSelectActualValueC1_2.Size = New System.Drawing.Size(2, 20)
        Me.lbl_ADCSelectActualValueC1_2.TabIndex = 457
        Me.lbl_ADCSelectActualValueC1_2.Text = "Label12"
        '
        'lbl_ADCSelectActualValueC1_1
        '
        Me.lbl_ADCSelectActualValueC1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC1_1.Enabled = False
        Me.lbl_ADCSelectActualValueC1_1.Location = New System.Drawing.Point(240, 51)
        Me.lbl_ADCSelectActualValueC1_1.Name = "lbl_ADCSelectActualValueC1_1"
        Me.lbl_ADCSelectActualValueC1_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_ADCSelectActualValueC1_1.TabIndex = 456
        Me.lbl_ADCSelectActualValueC1_1.Text = "Label16"
        '
        'lbl_InputC3
        '
        Me.lbl_InputC3.BackColor = System.Drawing.Color.Black
        Me.lbl_InputC3.Enabled = False
        Me.lbl_InputC3.Location = New System.Drawing.Point(335, 373)
        Me.lbl_InputC3.Name = "lbl_InputC3"
        Me.lbl_InputC3.Size = New System.Drawing.Size(46, 2)
        Me.lbl_InputC3.TabIndex = 435
        Me.lbl_InputC3.Text = "Label63"
        '
        'lbl_DeltaC3
        '
        Me.lbl_DeltaC3.Image = CType(resources.GetObject("lbl_DeltaC3.Image"), System.Drawing.Image)
        Me.lbl_DeltaC3.Location = New System.Drawing.Point(295, 361)
        Me.lbl_DeltaC3.Name = "lbl_DeltaC3"
        Me.lbl_DeltaC3.Size = New System.Drawing.Size(41, 25)
        Me.lbl_DeltaC3.TabIndex = 455
        '
        'lbl_DeltaC2
        '
        Me.lbl_DeltaC2.Image = CType(resources.GetObject("lbl_DeltaC2.Image"), System.Drawing.Image)
        Me.lbl_DeltaC2.Location = New System.Drawing.Point(295, 215)
        Me.lbl_DeltaC2.Name = "lbl_DeltaC2"
        Me.lbl_DeltaC2.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DeltaC2.TabIndex = 454
        '
        'lbl_DeltaC1
        '
        Me.lbl_DeltaC1.Image = CType(resources.GetObject("lbl_DeltaC1.Image"), System.Drawing.Image)
        Me.lbl_DeltaC1.Location = New System.Drawing.Point(295, 67)
        Me.lbl_DeltaC1.Name = "lbl_DeltaC1"
        Me.lbl_DeltaC1.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DeltaC1.TabIndex = 453
        '
        'lbl_ToFSP069_71_48_2
        '
        Me.lbl_ToFSP069_71_48_2.AutoSize = True
        Me.lbl_ToFSP069_71_48_2.Location = New System.Drawing.Point(256, 428)
        Me.lbl_ToFSP069_71_48_2.Name = "lbl_ToFSP069_71_48_2"
        Me.lbl_ToFSP069_71_48_2.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ToFSP069_71_48_2.TabIndex = 451
        Me.lbl_ToFSP069_71_48_2.Text = "to FSP069[71..48]"
        '
        'lbl_ToFSP089_71_48_2
        '
        Me.lbl_ToFSP089_71_48_2.AutoSize = True
        Me.lbl_ToFSP089_71_48_2.Location = New System.Drawing.Point(256, 281)
        Me.lbl_ToFSP089_71_48_2.Name = "lbl_ToFSP089_71_48_2"
        Me.lbl_ToFSP089_71_48_2.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ToFSP089_71_48_2.TabIndex = 452
        Me.lbl_ToFSP089_71_48_2.Text = "to FSP089[71..48]"
        '
        'lbl_DiffC3
        '
        Me.lbl_DiffC3.BackColor = System.Drawing.Color.Black
        Me.lbl_DiffC3.Enabled = False
        Me.lbl_DiffC3.Location = New System.Drawing.Point(315, 385)
        Me.lbl_DiffC3.Name = "lbl_DiffC3"
        Me.lbl_DiffC3.Size = New System.Drawing.Size(2, 15)
        Me.lbl_DiffC3.TabIndex = 445
        Me.lbl_DiffC3.Text = "Label51"
        '
        'lbl_DiffC2
        '
        Me.lbl_DiffC2.BackColor = System.Drawing.Color.Black
        Me.lbl_DiffC2.Enabled = False
        Me.lbl_DiffC2.Location = New System.Drawing.Point(315, 238)
        Me.lbl_DiffC2.Name = "lbl_DiffC2"
        Me.lbl_DiffC2.Size = New System.Drawing.Size(2, 15)
        Me.lbl_DiffC2.TabIndex = 446
        Me.lbl_DiffC2.Text = "Label51"
        '
        'lbl_CurValC3
        '
        Me.lbl_CurValC3.BackColor = System.Drawing.Color.Black
        Me.lbl_CurValC3.Enabled = False
        Me.lbl_CurValC3.Location = New System.Drawing.Point(284, 373)
        Me.lbl_CurValC3.Name = "lbl_CurValC3"
        Me.lbl_CurValC3.Size = New System.Drawing.Size(12, 2)
        Me.lbl_CurValC3.TabIndex = 439
        Me.lbl_CurValC3.Text = "Label13"
        '
        'lbl_CurValC2
        '
        Me.lbl_CurValC2.BackColor = System.Drawing.Color.Black
        Me.lbl_CurValC2.Enabled = False
        Me.lbl_CurValC2.Location = New System.Drawing.Point(284, 226)
        Me.lbl_CurValC2.Name = "lbl_CurValC2"
        Me.lbl_CurValC2.Size = New System.Drawing.Size(12, 2)
        Me.lbl_CurValC2.TabIndex = 437
        Me.lbl_CurValC2.Text = "Label13"
        '
        'lbl_SetValC3_2
        '
        Me.lbl_SetValC3_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC3_2.Enabled = False
        Me.lbl_SetValC3_2.Location = New System.Drawing.Point(315, 314)
        Me.lbl_SetValC3_2.Name = "lbl_SetValC3_2"
        Me.lbl_SetValC3_2.Size = New System.Drawing.Size(2, 48)
        Me.lbl_SetValC3_2.TabIndex = 440
        Me.lbl_SetValC3_2.Text = "Label12"
        '
        'lbl_SetValC3_1
        '
        Me.lbl_SetValC3_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC3_1.Enabled = False
        Me.lbl_SetValC3_1.Location = New System.Drawing.Point(224, 314)
        Me.lbl_SetValC3_1.Name = "lbl_SetValC3_1"
        Me.lbl_SetValC3_1.Size = New System.Drawing.Size(92, 2)
        Me.lbl_SetValC3_1.TabIndex = 428
        Me.lbl_SetValC3_1.Text = "Label16"
        '
        'lbl_InputC2
        '
        Me.lbl_InputC2.BackColor = System.Drawing.Color.Black
        Me.lbl_InputC2.Enabled = False
        Me.lbl_InputC2.Location = New System.Drawing.Point(335, 226)
        Me.lbl_InputC2.Name = "lbl_InputC2"
        Me.lbl_InputC2.Size = New System.Drawing.Size(46, 2)
        Me.lbl_InputC2.TabIndex = 432
        Me.lbl_InputC2.Text = "Label63"
        '
        'lbl_SetValC2_2
        '
        Me.lbl_SetValC2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC2_2.Enabled = False
        Me.lbl_SetValC2_2.Location = New System.Drawing.Point(315, 167)
        Me.lbl_SetValC2_2.Name = "lbl_SetValC2_2"
        Me.lbl_SetValC2_2.Size = New System.Drawing.Size(2, 48)
        Me.lbl_SetValC2_2.TabIndex = 442
        Me.lbl_SetValC2_2.Text = "Label12"
        '
        'lbl_SetValC2_1
        '
        Me.lbl_SetValC2_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC2_1.Enabled = False
        Me.lbl_SetValC2_1.Location = New System.Drawing.Point(224, 167)
        Me.lbl_SetValC2_1.Name = "lbl_SetValC2_1"
        Me.lbl_SetValC2_1.Size = New System.Drawing.Size(92, 2)
        Me.lbl_SetValC2_1.TabIndex = 429
        Me.lbl_SetValC2_1.Text = "Label16"
        '
        'lbl_ToFSP079_71_48_2
        '
        Me.lbl_ToFSP079_71_48_2.AutoSize = True
        Me.lbl_ToFSP079_71_48_2.Location = New System.Drawing.Point(256, 134)
        Me.lbl_ToFSP079_71_48_2.Name = "lbl_ToFSP079_71_48_2"
        Me.lbl_ToFSP079_71_48_2.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ToFSP079_71_48_2.TabIndex = 450
        Me.lbl_ToFSP079_71_48_2.Text = "to FSP079[71..48]"
        '
        'lbl_PWMSetValue_90_2
        '
        Me.lbl_PWMSetValue_90_2.BackColor = System.Drawing.Color.Black
        Me.lbl_PWMSetValue_90_2.Enabled = False
        Me.lbl_PWMSetValue_90_2.Location = New System.Drawing.Point(723, 232)
        Me.lbl_PWMSetValue_90_2.Name = "lbl_PWMSetValue_90_2"
        Me.lbl_PWMSetValue_90_2.Size = New System.Drawing.Size(2, 18)
        Me.lbl_PWMSetValue_90_2.TabIndex = 444
        Me.lbl_PWMSetValue_90_2.Text = "Label51"
        '
        'lbl_DiffC1
        '
        Me.lbl_DiffC1.BackColor = System.Drawing.Color.Black
        Me.lbl_DiffC1.Enabled = False
        Me.lbl_DiffC1.Location = New System.Drawing.Point(315, 91)
        Me.lbl_DiffC1.Name = "lbl_DiffC1"
        Me.lbl_DiffC1.Size = New System.Drawing.Size(2, 15)
        Me.lbl_DiffC1.TabIndex = 444
        Me.lbl_DiffC1.Text = "Label51"
        '
        'lbl_InputC1
        '
        Me.lbl_InputC1.BackColor = System.Drawing.Color.Black
        Me.lbl_InputC1.Enabled = False
        Me.lbl_InputC1.Location = New System.Drawing.Point(335, 79)
        Me.lbl_InputC1.Name = "lbl_InputC1"
        Me.lbl_InputC1.Size = New System.Drawing.Size(46, 2)
        Me.lbl_InputC1.TabIndex = 434
        Me.lbl_InputC1.Text = "Label63"
        '
        'lbl_SetValC1_2
        '
        Me.lbl_SetValC1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC1_2.Enabled = False
        Me.lbl_SetValC1_2.Location = New System.Drawing.Point(315, 20)
        Me.lbl_SetValC1_2.Name = "lbl_SetValC1_2"
        Me.lbl_SetValC1_2.Size = New System.Drawing.Size(2, 48)
        Me.lbl_SetValC1_2.TabIndex = 441
        Me.lbl_SetValC1_2.Text = "Label12"
        '
        'lbl_CurValC1
        '
        Me.lbl_CurValC1.BackColor = System.Drawing.Color.Black
        Me.lbl_CurValC1.Enabled = False
        Me.lbl_CurValC1.Location = New System.Drawing.Point(284, 79)
        Me.lbl_CurValC1.Name = "lbl_CurValC1"
        Me.lbl_CurValC1.Size = New System.Drawing.Size(12, 2)
        Me.lbl_CurValC1.TabIndex = 438
        Me.lbl_CurValC1.Text = "Label13"
        '
        'lbl_SetValC1_1
        '
        Me.lbl_SetValC1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC1_1.Enabled = False
        Me.lbl_SetValC1_1.Location = New System.Drawing.Point(224, 20)
        Me.lbl_SetValC1_1.Name = "lbl_SetValC1_1"
        Me.lbl_SetValC1_1.Size = New System.Drawing.Size(92, 2)
        Me.lbl_SetValC1_1.TabIndex = 427
        Me.lbl_SetValC1_1.Text = "Label16"
        '
        'lbl_GreekSumSignAdder2
        '
        Me.lbl_GreekSumSignAdder2.Image = Global.My.Resources.Resources.GreekSumSign_30x25
        Me.lbl_GreekSumSignAdder2.Location = New System.Drawing.Point(722, 372)
        Me.lbl_GreekSumSignAdder2.Name = "lbl_GreekSumSignAdder2"
        Me.lbl_GreekSumSignAdder2.Size = New System.Drawing.Size(30, 25)
        Me.lbl_GreekSumSignAdder2.TabIndex = 416
        '
        'lbl_GreekSumSignAdder1
        '
        Me.lbl_GreekSumSignAdder1.Image = Global.My.Resources.Resources.GreekSumSign_30x25
        Me.lbl_GreekSumSignAdder1.Location = New System.Drawing.Point(721, 75)
        Me.lbl_GreekSumSignAdder1.Name = "lbl_GreekSumSignAdder1"
        Me.lbl_GreekSumSignAdder1.Size = New System.Drawing.Size(30, 25)
        Me.lbl_GreekSumSignAdder1.TabIndex = 416
        '
        'bl_UdCorrection_90_OutDesc
        '
        Me.bl_UdCorrection_90_OutDesc.AutoSize = True
        Me.bl_UdCorrection_90_OutDesc.Location = New System.Drawing.Point(1013, 428)
        Me.bl_UdCorrection_90_OutDesc.Name = "bl_UdCorrection_90_OutDesc"
        Me.bl_UdCorrection_90_OutDesc.Size = New System.Drawing.Size(85, 13)
        Me.bl_UdCorrection_90_OutDesc.TabIndex = 410
        Me.bl_UdCorrection_90_OutDesc.Text = "Ud Corr. 90° Out"
        '
        'lbl_PWMOutDesc
        '
        Me.lbl_PWMOutDesc.AutoSize = True
        Me.lbl_PWMOutDesc.Location = New System.Drawing.Point(834, 213)
        Me.lbl_PWMOutDesc.Name = "lbl_PWMOutDesc"
        Me.lbl_PWMOutDesc.Size = New System.Drawing.Size(54, 13)
        Me.lbl_PWMOutDesc.TabIndex = 410
        Me.lbl_PWMOutDesc.Text = "PWM Out"
        '
        'lbl_Adder2Desc
        '
        Me.lbl_Adder2Desc.AutoSize = True
        Me.lbl_Adder2Desc.Location = New System.Drawing.Point(771, 378)
        Me.lbl_Adder2Desc.Name = "lbl_Adder2Desc"
        Me.lbl_Adder2Desc.Size = New System.Drawing.Size(68, 13)
        Me.lbl_Adder2Desc.TabIndex = 410
        Me.lbl_Adder2Desc.Text = "Adder 2 Sum"
        '
        'lbl_Adder1Desc
        '
        Me.lbl_Adder1Desc.AutoSize = True
        Me.lbl_Adder1Desc.Location = New System.Drawing.Point(771, 82)
        Me.lbl_Adder1Desc.Name = "lbl_Adder1Desc"
        Me.lbl_Adder1Desc.Size = New System.Drawing.Size(68, 13)
        Me.lbl_Adder1Desc.TabIndex = 410
        Me.lbl_Adder1Desc.Text = "Adder 1 Sum"
        '
        'lbl_OptExtD14_OptSigSel
        '
        Me.lbl_OptExtD14_OptSigSel.AutoSize = True
        Me.lbl_OptExtD14_OptSigSel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_OptExtD14_OptSigSel.Location = New System.Drawing.Point(553, 573)
        Me.lbl_OptExtD14_OptSigSel.Name = "lbl_OptExtD14_OptSigSel"
        Me.lbl_OptExtD14_OptSigSel.Size = New System.Drawing.Size(167, 13)
        Me.lbl_OptExtD14_OptSigSel.TabIndex = 409
        Me.lbl_OptExtD14_OptSigSel.Text = "Opt Ext D14 Optic Signal Selector"
        '
        'lbl_FiringSignalSynchronizationOffsetDesc
        '
        Me.lbl_FiringSignalSynchronizationOffsetDesc.AutoSize = True
        Me.lbl_FiringSignalSynchronizationOffsetDesc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_FiringSignalSynchronizationOffsetDesc.Location = New System.Drawing.Point(912, 268)
        Me.lbl_FiringSignalSynchronizationOffsetDesc.Name = "lbl_FiringSignalSynchronizationOffsetDesc"
        Me.lbl_FiringSignalSynchronizationOffsetDesc.Size = New System.Drawing.Size(35, 13)
        Me.lbl_FiringSignalSynchronizationOffsetDesc.TabIndex = 1
        Me.lbl_FiringSignalSynchronizationOffsetDesc.Text = "Offset"
        '
        'lbl_ICM_D63_OptSigSel
        '
        Me.lbl_ICM_D63_OptSigSel.AutoSize = True
        Me.lbl_ICM_D63_OptSigSel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_ICM_D63_OptSigSel.Location = New System.Drawing.Point(569, 551)
        Me.lbl_ICM_D63_OptSigSel.Name = "lbl_ICM_D63_OptSigSel"
        Me.lbl_ICM_D63_OptSigSel.Size = New System.Drawing.Size(151, 13)
        Me.lbl_ICM_D63_OptSigSel.TabIndex = 1
        Me.lbl_ICM_D63_OptSigSel.Text = "ICM D63 Optic Signal Selector"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(200, 483)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(120, 44)
        Me.chk_ControllerLiveView.TabIndex = 394
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'lvl_SetValue_B_V
        '
        Me.lvl_SetValue_B_V.AutoSize = True
        Me.lvl_SetValue_B_V.Location = New System.Drawing.Point(404, 577)
        Me.lvl_SetValue_B_V.Name = "lvl_SetValue_B_V"
        Me.lvl_SetValue_B_V.Size = New System.Drawing.Size(14, 13)
        Me.lvl_SetValue_B_V.TabIndex = 270
        Me.lvl_SetValue_B_V.Text = "V"
        '
        'lbl_SetValue_A_V
        '
        Me.lbl_SetValue_A_V.AutoSize = True
        Me.lbl_SetValue_A_V.Location = New System.Drawing.Point(404, 553)
        Me.lbl_SetValue_A_V.Name = "lbl_SetValue_A_V"
        Me.lbl_SetValue_A_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValue_A_V.TabIndex = 269
        Me.lbl_SetValue_A_V.Text = "V"
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(23, 600)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(130, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 268
        Me.lbl_BlockingTimeForReclosing.Text = "Blocking time for reclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(23, 576)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(189, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 268
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "Blocking time before controller enables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(23, 552)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(178, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 268
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "Charging time for the capacitor bank"
        '
        'lbl_BlockingTimeForReclosingSec
        '
        Me.lbl_BlockingTimeForReclosingSec.AutoSize = True
        Me.lbl_BlockingTimeForReclosingSec.Location = New System.Drawing.Point(285, 600)
        Me.lbl_BlockingTimeForReclosingSec.Name = "lbl_BlockingTimeForReclosingSec"
        Me.lbl_BlockingTimeForReclosingSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeForReclosingSec.TabIndex = 268
        Me.lbl_BlockingTimeForReclosingSec.Text = "sec."
        '
        'lbl_BlockingTimeBeforeControllerEnablesSec
        '
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Location = New System.Drawing.Point(285, 576)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Name = "lbl_BlockingTimeBeforeControllerEnablesSec"
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.TabIndex = 268
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Text = "sec."
        '
        'lcl_ChargingTimeForTheCapacitorBankSec
        '
        Me.lcl_ChargingTimeForTheCapacitorBankSec.AutoSize = True
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Location = New System.Drawing.Point(285, 552)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Name = "lcl_ChargingTimeForTheCapacitorBankSec"
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Size = New System.Drawing.Size(27, 13)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.TabIndex = 268
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Text = "sec."
        '
        'btn_SendSetValueB
        '
        Me.btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(424, 572)
        Me.btn_SendSetValueB.Name = "btn_SendSetValueB"
        Me.btn_SendSetValueB.Size = New System.Drawing.Size(89, 21)
        Me.btn_SendSetValueB.TabIndex = 265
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
        Me.btn_SendSetValueA.TabIndex = 263
        Me.btn_SendSetValueA.Text = "Send Value A"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(339, 549)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueA.TabIndex = 262
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(339, 573)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueB.TabIndex = 264
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(217, 597)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 257
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(217, 573)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 256
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bl_UdCorrection_90_Out
        '
        Me.bl_UdCorrection_90_Out.BackColor = System.Drawing.Color.Black
        Me.bl_UdCorrection_90_Out.Enabled = False
        Me.bl_UdCorrection_90_Out.Location = New System.Drawing.Point(1053, 412)
        Me.bl_UdCorrection_90_Out.Name = "bl_UdCorrection_90_Out"
        Me.bl_UdCorrection_90_Out.Size = New System.Drawing.Size(20, 2)
        Me.bl_UdCorrection_90_Out.TabIndex = 186
        Me.bl_UdCorrection_90_Out.Text = "Label38"
        '
        'lbl_PWMOut
        '
        Me.lbl_PWMOut.BackColor = System.Drawing.Color.Black
        Me.lbl_PWMOut.Enabled = False
        Me.lbl_PWMOut.Location = New System.Drawing.Point(815, 219)
        Me.lbl_PWMOut.Name = "lbl_PWMOut"
        Me.lbl_PWMOut.Size = New System.Drawing.Size(20, 2)
        Me.lbl_PWMOut.TabIndex = 186
        Me.lbl_PWMOut.Text = "Label38"
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(217, 549)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 254
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Adder2SumOut
        '
        Me.lbl_Adder2SumOut.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2SumOut.Enabled = False
        Me.lbl_Adder2SumOut.Location = New System.Drawing.Point(751, 384)
        Me.lbl_Adder2SumOut.Name = "lbl_Adder2SumOut"
        Me.lbl_Adder2SumOut.Size = New System.Drawing.Size(15, 2)
        Me.lbl_Adder2SumOut.TabIndex = 186
        Me.lbl_Adder2SumOut.Text = "Label38"
        '
        'btn_WriteControllerConfigurationIntoModuleRAM
        '
        Me.btn_WriteControllerConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Location = New System.Drawing.Point(20, 483)
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Name = "btn_WriteControllerConfigurationIntoModuleRAM"
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Size = New System.Drawing.Size(170, 44)
        Me.btn_WriteControllerConfigurationIntoModuleRAM.TabIndex = 249
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Text = "Write Controller Configuration into module RAM"
        Me.btn_WriteControllerConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_Adder1SumOut
        '
        Me.lbl_Adder1SumOut.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1SumOut.Enabled = False
        Me.lbl_Adder1SumOut.Location = New System.Drawing.Point(750, 88)
        Me.lbl_Adder1SumOut.Name = "lbl_Adder1SumOut"
        Me.lbl_Adder1SumOut.Size = New System.Drawing.Size(15, 2)
        Me.lbl_Adder1SumOut.TabIndex = 186
        Me.lbl_Adder1SumOut.Text = "Label38"
        '
        'lbl_Adder2Summand1_1
        '
        Me.lbl_Adder2Summand1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2Summand1_1.Enabled = False
        Me.lbl_Adder2Summand1_1.Location = New System.Drawing.Point(717, 356)
        Me.lbl_Adder2Summand1_1.Name = "lbl_Adder2Summand1_1"
        Me.lbl_Adder2Summand1_1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_Adder2Summand1_1.TabIndex = 181
        Me.lbl_Adder2Summand1_1.Text = "Label32"
        '
        'lbl_Adder1Summand1_1
        '
        Me.lbl_Adder1Summand1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1Summand1_1.Enabled = False
        Me.lbl_Adder1Summand1_1.Location = New System.Drawing.Point(717, 59)
        Me.lbl_Adder1Summand1_1.Name = "lbl_Adder1Summand1_1"
        Me.lbl_Adder1Summand1_1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_Adder1Summand1_1.TabIndex = 181
        Me.lbl_Adder1Summand1_1.Text = "Label32"
        '
        'lbl_Adder2Summand1_2
        '
        Me.lbl_Adder2Summand1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2Summand1_2.Enabled = False
        Me.lbl_Adder2Summand1_2.Location = New System.Drawing.Point(736, 357)
        Me.lbl_Adder2Summand1_2.Name = "lbl_Adder2Summand1_2"
        Me.lbl_Adder2Summand1_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder2Summand1_2.TabIndex = 180
        Me.lbl_Adder2Summand1_2.Text = "Label33"
        '
        'lbl_Adder1Summand1_2
        '
        Me.lbl_Adder1Summand1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1Summand1_2.Enabled = False
        Me.lbl_Adder1Summand1_2.Location = New System.Drawing.Point(735, 61)
        Me.lbl_Adder1Summand1_2.Name = "lbl_Adder1Summand1_2"
        Me.lbl_Adder1Summand1_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder1Summand1_2.TabIndex = 180
        Me.lbl_Adder1Summand1_2.Text = "Label33"
        '
        'lbl_lUdCorrection_90_ActualValue_1
        '
        Me.lbl_lUdCorrection_90_ActualValue_1.BackColor = System.Drawing.Color.Black
        Me.lbl_lUdCorrection_90_ActualValue_1.Enabled = False
        Me.lbl_lUdCorrection_90_ActualValue_1.Location = New System.Drawing.Point(896, 448)
        Me.lbl_lUdCorrection_90_ActualValue_1.Name = "lbl_lUdCorrection_90_ActualValue_1"
        Me.lbl_lUdCorrection_90_ActualValue_1.Size = New System.Drawing.Size(37, 2)
        Me.lbl_lUdCorrection_90_ActualValue_1.TabIndex = 281
        Me.lbl_lUdCorrection_90_ActualValue_1.Text = "Label50"
        '
        'lbl_lUdCorrection_0_ActualValue_1
        '
        Me.lbl_lUdCorrection_0_ActualValue_1.BackColor = System.Drawing.Color.Black
        Me.lbl_lUdCorrection_0_ActualValue_1.Enabled = False
        Me.lbl_lUdCorrection_0_ActualValue_1.Location = New System.Drawing.Point(896, 151)
        Me.lbl_lUdCorrection_0_ActualValue_1.Name = "lbl_lUdCorrection_0_ActualValue_1"
        Me.lbl_lUdCorrection_0_ActualValue_1.Size = New System.Drawing.Size(37, 2)
        Me.lbl_lUdCorrection_0_ActualValue_1.TabIndex = 281
        Me.lbl_lUdCorrection_0_ActualValue_1.Text = "Label50"
        '
        'lbl_lUdCorrection_90_ActualValue_2
        '
        Me.lbl_lUdCorrection_90_ActualValue_2.BackColor = System.Drawing.Color.Black
        Me.lbl_lUdCorrection_90_ActualValue_2.Enabled = False
        Me.lbl_lUdCorrection_90_ActualValue_2.Location = New System.Drawing.Point(954, 424)
        Me.lbl_lUdCorrection_90_ActualValue_2.Name = "lbl_lUdCorrection_90_ActualValue_2"
        Me.lbl_lUdCorrection_90_ActualValue_2.Size = New System.Drawing.Size(2, 26)
        Me.lbl_lUdCorrection_90_ActualValue_2.TabIndex = 157
        Me.lbl_lUdCorrection_90_ActualValue_2.Text = "Label53"
        '
        'lbl_lUdCorrection_0_ActualValue_2
        '
        Me.lbl_lUdCorrection_0_ActualValue_2.BackColor = System.Drawing.Color.Black
        Me.lbl_lUdCorrection_0_ActualValue_2.Enabled = False
        Me.lbl_lUdCorrection_0_ActualValue_2.Location = New System.Drawing.Point(954, 127)
        Me.lbl_lUdCorrection_0_ActualValue_2.Name = "lbl_lUdCorrection_0_ActualValue_2"
        Me.lbl_lUdCorrection_0_ActualValue_2.Size = New System.Drawing.Size(2, 26)
        Me.lbl_lUdCorrection_0_ActualValue_2.TabIndex = 157
        Me.lbl_lUdCorrection_0_ActualValue_2.Text = "Label53"
        '
        'lbl_PWMSetValue_90_1
        '
        Me.lbl_PWMSetValue_90_1.BackColor = System.Drawing.Color.Black
        Me.lbl_PWMSetValue_90_1.Enabled = False
        Me.lbl_PWMSetValue_90_1.Location = New System.Drawing.Point(715, 248)
        Me.lbl_PWMSetValue_90_1.Name = "lbl_PWMSetValue_90_1"
        Me.lbl_PWMSetValue_90_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_PWMSetValue_90_1.TabIndex = 155
        Me.lbl_PWMSetValue_90_1.Text = "Label15"
        '
        'lbl_UdCorrection_90_InValue
        '
        Me.lbl_UdCorrection_90_InValue.BackColor = System.Drawing.Color.Black
        Me.lbl_UdCorrection_90_InValue.Enabled = False
        Me.lbl_UdCorrection_90_InValue.Location = New System.Drawing.Point(917, 411)
        Me.lbl_UdCorrection_90_InValue.Name = "lbl_UdCorrection_90_InValue"
        Me.lbl_UdCorrection_90_InValue.Size = New System.Drawing.Size(10, 2)
        Me.lbl_UdCorrection_90_InValue.TabIndex = 403
        Me.lbl_UdCorrection_90_InValue.Text = "Label79"
        '
        'lbl_UdCorrection_0_InValue
        '
        Me.lbl_UdCorrection_0_InValue.BackColor = System.Drawing.Color.Black
        Me.lbl_UdCorrection_0_InValue.Enabled = False
        Me.lbl_UdCorrection_0_InValue.Location = New System.Drawing.Point(917, 115)
        Me.lbl_UdCorrection_0_InValue.Name = "lbl_UdCorrection_0_InValue"
        Me.lbl_UdCorrection_0_InValue.Size = New System.Drawing.Size(10, 2)
        Me.lbl_UdCorrection_0_InValue.TabIndex = 403
        Me.lbl_UdCorrection_0_InValue.Text = "Label79"
        '
        'lbl_TimeSettingsHeadline
        '
        Me.lbl_TimeSettingsHeadline.AutoSize = True
        Me.lbl_TimeSettingsHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimeSettingsHeadline.Location = New System.Drawing.Point(23, 529)
        Me.lbl_TimeSettingsHeadline.Name = "lbl_TimeSettingsHeadline"
        Me.lbl_TimeSettingsHeadline.Size = New System.Drawing.Size(82, 13)
        Me.lbl_TimeSettingsHeadline.TabIndex = 670
        Me.lbl_TimeSettingsHeadline.Text = "Time settings"
        '
        'lbl_TimeSettingsRect
        '
        Me.lbl_TimeSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TimeSettingsRect.Location = New System.Drawing.Point(20, 536)
        Me.lbl_TimeSettingsRect.Name = "lbl_TimeSettingsRect"
        Me.lbl_TimeSettingsRect.Size = New System.Drawing.Size(300, 107)
        Me.lbl_TimeSettingsRect.TabIndex = 669
        '
        'lbl_SetValueSettingsHeadline
        '
        Me.lbl_SetValueSettingsHeadline.AutoSize = True
        Me.lbl_SetValueSettingsHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValueSettingsHeadline.Location = New System.Drawing.Point(336, 529)
        Me.lbl_SetValueSettingsHeadline.Name = "lbl_SetValueSettingsHeadline"
        Me.lbl_SetValueSettingsHeadline.Size = New System.Drawing.Size(109, 13)
        Me.lbl_SetValueSettingsHeadline.TabIndex = 671
        Me.lbl_SetValueSettingsHeadline.Text = "Set value settings"
        '
        'lbl_SetValueSettingsRect
        '
        Me.lbl_SetValueSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetValueSettingsRect.Location = New System.Drawing.Point(333, 536)
        Me.lbl_SetValueSettingsRect.Name = "lbl_SetValueSettingsRect"
        Me.lbl_SetValueSettingsRect.Size = New System.Drawing.Size(200, 88)
        Me.lbl_SetValueSettingsRect.TabIndex = 672
        '
        'lbl_ExpertStuffHeadline
        '
        Me.lbl_ExpertStuffHeadline.AutoSize = True
        Me.lbl_ExpertStuffHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExpertStuffHeadline.Location = New System.Drawing.Point(767, 247)
        Me.lbl_ExpertStuffHeadline.Name = "lbl_ExpertStuffHeadline"
        Me.lbl_ExpertStuffHeadline.Size = New System.Drawing.Size(91, 13)
        Me.lbl_ExpertStuffHeadline.TabIndex = 673
        Me.lbl_ExpertStuffHeadline.Text = "Expert settings"
        '
        'lbl_ZeroCrossModulationDesc
        '
        Me.lbl_ZeroCrossModulationDesc.AutoSize = True
        Me.lbl_ZeroCrossModulationDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZeroCrossModulationDesc.Location = New System.Drawing.Point(767, 290)
        Me.lbl_ZeroCrossModulationDesc.Name = "lbl_ZeroCrossModulationDesc"
        Me.lbl_ZeroCrossModulationDesc.Size = New System.Drawing.Size(111, 13)
        Me.lbl_ZeroCrossModulationDesc.TabIndex = 673
        Me.lbl_ZeroCrossModulationDesc.Text = "Zero cross modulation"
        '
        'lbl_FiringSignalSynchronizationDesc
        '
        Me.lbl_FiringSignalSynchronizationDesc.AutoSize = True
        Me.lbl_FiringSignalSynchronizationDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FiringSignalSynchronizationDesc.Location = New System.Drawing.Point(767, 268)
        Me.lbl_FiringSignalSynchronizationDesc.Name = "lbl_FiringSignalSynchronizationDesc"
        Me.lbl_FiringSignalSynchronizationDesc.Size = New System.Drawing.Size(138, 13)
        Me.lbl_FiringSignalSynchronizationDesc.TabIndex = 673
        Me.lbl_FiringSignalSynchronizationDesc.Text = "Firing signal synchronization"
        '
        'lbl_Misc
        '
        Me.lbl_Misc.AutoSize = True
        Me.lbl_Misc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Misc.Location = New System.Drawing.Point(549, 529)
        Me.lbl_Misc.Name = "lbl_Misc"
        Me.lbl_Misc.Size = New System.Drawing.Size(87, 13)
        Me.lbl_Misc.TabIndex = 673
        Me.lbl_Misc.Text = "Miscellaneous"
        '
        'lbl_ControllerConfiguration_Misc
        '
        Me.lbl_ControllerConfiguration_Misc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_Misc.Location = New System.Drawing.Point(546, 536)
        Me.lbl_ControllerConfiguration_Misc.Name = "lbl_ControllerConfiguration_Misc"
        Me.lbl_ControllerConfiguration_Misc.Size = New System.Drawing.Size(544, 87)
        Me.lbl_ControllerConfiguration_Misc.TabIndex = 674
        '
        'dmc_DifferenceMultiplierControl3
        '
        Me.dmc_DifferenceMultiplierControl3.Location = New System.Drawing.Point(256, 400)
        Me.dmc_DifferenceMultiplierControl3.Name = "dmc_DifferenceMultiplierControl3"
        Me.dmc_DifferenceMultiplierControl3.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl3.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl3.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl3.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl3.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl3.TabIndex = 448
        '
        'dmc_DifferenceMultiplierControl1
        '
        Me.dmc_DifferenceMultiplierControl1.Location = New System.Drawing.Point(256, 106)
        Me.dmc_DifferenceMultiplierControl1.Name = "dmc_DifferenceMultiplierControl1"
        Me.dmc_DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl1.TabIndex = 449
        '
        'dmc_DifferenceMultiplierControl2
        '
        Me.dmc_DifferenceMultiplierControl2.Location = New System.Drawing.Point(256, 253)
        Me.dmc_DifferenceMultiplierControl2.Name = "dmc_DifferenceMultiplierControl2"
        Me.dmc_DifferenceMultiplierControl2.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl2.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl2.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl2.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl2.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl2.TabIndex = 447
        '
        'picc_PIController1
        '
        Me.picc_PIController1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController1.Location = New System.Drawing.Point(381, 9)
        Me.picc_PIController1.Name = "picc_PIController1"
        Me.picc_PIController1.pbchk_ExpertMode_Visible = True
        Me.picc_PIController1.pbIPartDisableComparatorActive = True
        Me.picc_PIController1.pbP2PartComparatorActive = True
        Me.picc_PIController1.pbStaticValueOutActive = True
        Me.picc_PIController1.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController1.pbUserChangedControlSettings = False
        Me.picc_PIController1.pdMaxVoltValue = 11.0R
        Me.picc_PIController1.pdMinVoltValue = -11.0R
        Me.picc_PIController1.pdUoMaxValue = 10.0R
        Me.picc_PIController1.pdUoMinValue = -10.0R
        Me.picc_PIController1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController1.psControlName = "PI Controller 1 "
        Me.picc_PIController1.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController1.TabIndex = 204
        '
        'picc_PIController2
        '
        Me.picc_PIController2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController2.Location = New System.Drawing.Point(381, 156)
        Me.picc_PIController2.Name = "picc_PIController2"
        Me.picc_PIController2.pbchk_ExpertMode_Visible = True
        Me.picc_PIController2.pbIPartDisableComparatorActive = True
        Me.picc_PIController2.pbP2PartComparatorActive = True
        Me.picc_PIController2.pbStaticValueOutActive = True
        Me.picc_PIController2.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController2.pbUserChangedControlSettings = False
        Me.picc_PIController2.pdMaxVoltValue = 11.0R
        Me.picc_PIController2.pdMinVoltValue = -11.0R
        Me.picc_PIController2.pdUoMaxValue = 10.0R
        Me.picc_PIController2.pdUoMinValue = -10.0R
        Me.picc_PIController2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController2.psControlName = "PI Controller 2"
        Me.picc_PIController2.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController2.TabIndex = 202
        '
        'picc_PIController3
        '
        Me.picc_PIController3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController3.Location = New System.Drawing.Point(381, 303)
        Me.picc_PIController3.Name = "picc_PIController3"
        Me.picc_PIController3.pbchk_ExpertMode_Visible = True
        Me.picc_PIController3.pbIPartDisableComparatorActive = True
        Me.picc_PIController3.pbP2PartComparatorActive = True
        Me.picc_PIController3.pbStaticValueOutActive = True
        Me.picc_PIController3.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController3.pbUserChangedControlSettings = False
        Me.picc_PIController3.pdMaxVoltValue = 11.0R
        Me.picc_PIController3.pdMinVoltValue = -11.0R
        Me.picc_PIController3.pdUoMaxValue = 10.0R
        Me.picc_PIController3.pdUoMinValue = -10.0R
        Me.picc_PIController3.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController3.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController3.psControlName = "PI Controller 3"
        Me.picc_PIController3.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController3.TabIndex = 202
        '
        'lbl_ExpertStuffRect
        '
        Me.lbl_ExpertStuffRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExpertStuffRect.Location = New System.Drawing.Point(765, 255)
        Me.lbl_ExpertStuffRect.Name = "lbl_ExpertStuffRect"
        Me.lbl_ExpertStuffRect.Size = New System.Drawing.Size(359, 98)
        Me.lbl_ExpertStuffRect.TabIndex = 689
        '
        'pwmc_PWM1
        '
        Me.pwmc_PWM1.Location = New System.Drawing.Point(634, 208)
        Me.pwmc_PWM1.Name = "pwmc_PWM1"
        Me.pwmc_PWM1.pbHighPresicionModeActive = False
        Me.pwmc_PWM1.pbModeEnable = True
        Me.pwmc_PWM1.pbUserChangedControlSettings = False
        Me.pwmc_PWM1.pdDeltaIThrOff = 0.0R
        Me.pwmc_PWM1.pdDeltaIThrOn = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV1V4 = 0.0R
    End Sub

End Class
End Namespace
