Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur wird vom Windows Form-Designer benötigt.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4
        '
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Location = New System.Drawing.Point(627, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.TabIndex = 880
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ToleranceLine3
        '
        Me.lbl_ToleranceLine3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine3.Location = New System.Drawing.Point(780, 345)
        Me.lbl_ToleranceLine3.Name = "lbl_ToleranceLine3"
        Me.lbl_ToleranceLine3.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine3.TabIndex = 879
        Me.lbl_ToleranceLine3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ComparatorsHeadline
        '
        Me.lbl_ComparatorsHeadline.AutoSize = True
        Me.lbl_ComparatorsHeadline.Location = New System.Drawing.Point(272, 268)
        Me.lbl_ComparatorsHeadline.Name = "lbl_ComparatorsHeadline"
        Me.lbl_ComparatorsHeadline.Size = New System.Drawing.Size(66, 13)
        Me.lbl_ComparatorsHeadline.TabIndex = 878
        Me.lbl_ComparatorsHeadline.Text = "Comparators"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(810, 409)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(22, 13)
        Me.Label58.TabIndex = 866
        Me.Label58.Text = "mV"
        '
        'lbl_ToleranceHeadline
        '
        Me.lbl_ToleranceHeadline.AutoSize = True
        Me.lbl_ToleranceHeadline.Location = New System.Drawing.Point(718, 391)
        Me.lbl_ToleranceHeadline.Name = "lbl_ToleranceHeadline"
        Me.lbl_ToleranceHeadline.Size = New System.Drawing.Size(70, 13)
        Me.lbl_ToleranceHeadline.TabIndex = 865
        Me.lbl_ToleranceHeadline.Text = "Tolerance + -"
        '
        'lbl_ComparatorNameCH5
        '
        Me.lbl_ComparatorNameCH5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH5.Location = New System.Drawing.Point(704, 282)
        Me.lbl_ComparatorNameCH5.Name = "lbl_ComparatorNameCH5"
        Me.lbl_ComparatorNameCH5.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH5.TabIndex = 876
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
        Me.lbl_ComparatorNameCH4.TabIndex = 875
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
        Me.lbl_ComparatorNameCH3.TabIndex = 874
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
        Me.lbl_ComparatorNameCH2.TabIndex = 873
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
        Me.lbl_ComparatorNameCH1.TabIndex = 872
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
        Me.Label67.TabIndex = 871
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
        Me.Label66.TabIndex = 870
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
        Me.Label65.TabIndex = 869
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
        Me.Label62.TabIndex = 868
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
        Me.Label61.TabIndex = 867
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
        Me.Label64.TabIndex = 863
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
        Me.lbl_ComparatorModuleNegThresholdSetValue4.TabIndex = 862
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
        Me.lbl_ComparatorModuleNegThresholdSetValue3.TabIndex = 861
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
        Me.lbl_ComparatorModuleNegThresholdSetValue2.TabIndex = 860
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
        Me.lbl_ComparatorModuleNegThresholdSetValue1.TabIndex = 859
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Info
        '
        Me.lbl_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(709, 500)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(145, 41)
        Me.lbl_Info.TabIndex = 855
        Me.lbl_Info.Text = "Italic values are informal only and can be changed on the Interlock configuration" & _
            " tab."
        '
        'lbl_VoltagesHeadline
        '
        Me.lbl_VoltagesHeadline.AutoSize = True
        Me.lbl_VoltagesHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoltagesHeadline.Location = New System.Drawing.Point(273, 437)
        Me.lbl_VoltagesHeadline.Name = "lbl_VoltagesHeadline"
        Me.lbl_VoltagesHeadline.Size = New System.Drawing.Size(117, 13)
        Me.lbl_VoltagesHeadline.TabIndex = 856
        Me.lbl_VoltagesHeadline.Text = "-- Voltages -------------------"
        '
        'lbl_ThresholdHeadline
        '
        Me.lbl_ThresholdHeadline.AutoSize = True
        Me.lbl_ThresholdHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThresholdHeadline.Location = New System.Drawing.Point(273, 325)
        Me.lbl_ThresholdHeadline.Name = "lbl_ThresholdHeadline"
        Me.lbl_ThresholdHeadline.Size = New System.Drawing.Size(119, 13)
        Me.lbl_ThresholdHeadline.TabIndex = 858
        Me.lbl_ThresholdHeadline.Text = "-- Thresholds ----------------"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(321, 339)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 857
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
        Me.lbl_ComparatorModulePosThresholdSetValue4.TabIndex = 854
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
        Me.lbl_ComparatorModulePosThresholdSetValue3.TabIndex = 853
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
        Me.lbl_ComparatorModulePosThresholdSetValue2.TabIndex = 852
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
        Me.lbl_ComparatorModulePosThresholdSetValue1.TabIndex = 851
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
        Me.lbl_ComparatorModulePosThresholdSetValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue5.TabIndex = 850
        Me.lbl_ComparatorModulePosThresholdSetValue5.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(315, 450)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 848
        Me.Label4.Text = "measured (raw)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(317, 421)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 847
        Me.Label2.Text = "neg. measured"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(359, 291)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Name.TabIndex = 845
        Me.lbl_Name.Text = "Name"
        '
        'lbl_posMeas
        '
        Me.lbl_posMeas.AutoSize = True
        Me.lbl_posMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_posMeas.Location = New System.Drawing.Point(318, 366)
        Me.lbl_posMeas.Name = "lbl_posMeas"
        Me.lbl_posMeas.Size = New System.Drawing.Size(76, 13)
        Me.lbl_posMeas.TabIndex = 846
        Me.lbl_posMeas.Text = "pos. measured"
        Me.lbl_posMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ComparatorModuleMeasNegThresholdValue4
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Location = New System.Drawing.Point(627, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Name = "lbl_ComparatorModuleMeasNegThresholdValue4"
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.TabIndex = 844
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue4
        '
        Me.lbl_ComparatorModuleDirectMeasValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue4.Location = New System.Drawing.Point(627, 444)
        Me.lbl_ComparatorModuleDirectMeasValue4.Name = "lbl_ComparatorModuleDirectMeasValue4"
        Me.lbl_ComparatorModuleDirectMeasValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue4.TabIndex = 843
        Me.lbl_ComparatorModuleDirectMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue4
        '
        Me.lbl_ComparatorModuleFilterMeasValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue4.Location = New System.Drawing.Point(627, 472)
        Me.lbl_ComparatorModuleFilterMeasValue4.Name = "lbl_ComparatorModuleFilterMeasValue4"
        Me.lbl_ComparatorModuleFilterMeasValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue4.TabIndex = 842
        Me.lbl_ComparatorModuleFilterMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue4
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Location = New System.Drawing.Point(627, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Name = "lbl_ComparatorModuleMeasPosThresholdValue4"
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.TabIndex = 841
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue3
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Location = New System.Drawing.Point(550, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Name = "lbl_ComparatorModuleMeasNegThresholdValue3"
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.TabIndex = 840
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue3
        '
        Me.lbl_ComparatorModuleDirectMeasValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue3.Location = New System.Drawing.Point(550, 444)
        Me.lbl_ComparatorModuleDirectMeasValue3.Name = "lbl_ComparatorModuleDirectMeasValue3"
        Me.lbl_ComparatorModuleDirectMeasValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue3.TabIndex = 839
        Me.lbl_ComparatorModuleDirectMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue3
        '
        Me.lbl_ComparatorModuleFilterMeasValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue3.Location = New System.Drawing.Point(550, 472)
        Me.lbl_ComparatorModuleFilterMeasValue3.Name = "lbl_ComparatorModuleFilterMeasValue3"
        Me.lbl_ComparatorModuleFilterMeasValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue3.TabIndex = 838
        Me.lbl_ComparatorModuleFilterMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue3
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Location = New System.Drawing.Point(550, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Name = "lbl_ComparatorModuleMeasPosThresholdValue3"
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.TabIndex = 837
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue2
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Location = New System.Drawing.Point(473, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Name = "lbl_ComparatorModuleMeasNegThresholdValue2"
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.TabIndex = 836
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue2
        '
        Me.lbl_ComparatorModuleDirectMeasValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue2.Location = New System.Drawing.Point(473, 444)
        Me.lbl_ComparatorModuleDirectMeasValue2.Name = "lbl_ComparatorModuleDirectMeasValue2"
        Me.lbl_ComparatorModuleDirectMeasValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue2.TabIndex = 835
        Me.lbl_ComparatorModuleDirectMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue2
        '
        Me.lbl_ComparatorModuleFilterMeasValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue2.Location = New System.Drawing.Point(473, 472)
        Me.lbl_ComparatorModuleFilterMeasValue2.Name = "lbl_ComparatorModuleFilterMeasValue2"
        Me.lbl_ComparatorModuleFilterMeasValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue2.TabIndex = 834
        Me.lbl_ComparatorModuleFilterMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue2
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Location = New System.Drawing.Point(473, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Name = "lbl_ComparatorModuleMeasPosThresholdValue2"
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.TabIndex = 833
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue1
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Location = New System.Drawing.Point(396, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Name = "lbl_ComparatorModuleMeasNegThresholdValue1"
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.TabIndex = 832
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue1
        '
        Me.lbl_ComparatorModuleDirectMeasValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue1.Location = New System.Drawing.Point(396, 444)
        Me.lbl_ComparatorModuleDirectMeasValue1.Name = "lbl_ComparatorModuleDirectMeasValue1"
        Me.lbl_ComparatorModuleDirectMeasValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue1.TabIndex = 831
        Me.lbl_ComparatorModuleDirectMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue1
        '
        Me.lbl_ComparatorModuleFilterMeasValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue1.Location = New System.Drawing.Point(396, 472)
        Me.lbl_ComparatorModuleFilterMeasValue1.Name = "lbl_ComparatorModuleFilterMeasValue1"
        Me.lbl_ComparatorModuleFilterMeasValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue1.TabIndex = 830
        Me.lbl_ComparatorModuleFilterMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue1
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Location = New System.Drawing.Point(396, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Name = "lbl_ComparatorModuleMeasPosThresholdValue1"
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.TabIndex = 829
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue5
        '
        Me.lbl_ComparatorModuleDirectMeasValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue5.Location = New System.Drawing.Point(704, 444)
        Me.lbl_ComparatorModuleDirectMeasValue5.Name = "lbl_ComparatorModuleDirectMeasValue5"
        Me.lbl_ComparatorModuleDirectMeasValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue5.TabIndex = 828
        Me.lbl_ComparatorModuleDirectMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue5
        '
        Me.lbl_ComparatorModuleFilterMeasValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue5.Location = New System.Drawing.Point(704, 472)
        Me.lbl_ComparatorModuleFilterMeasValue5.Name = "lbl_ComparatorModuleFilterMeasValue5"
        Me.lbl_ComparatorModuleFilterMeasValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue5.TabIndex = 827
        Me.lbl_ComparatorModuleFilterMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorsRect
        '
        Me.lbl_ComparatorsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorsRect.Location = New System.Drawing.Point(269, 275)
        Me.lbl_ComparatorsRect.Name = "lbl_ComparatorsRect"
        Me.lbl_ComparatorsRect.Size = New System.Drawing.Size(586, 270)
        Me.lbl_ComparatorsRect.TabIndex = 877
        '
        'tbo_ExpectedModule_SN
        '
        Me.tbo_ExpectedModule_SN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedModule_SN.Location = New System.Drawing.Point(327, 573)
        Me.tbo_ExpectedModule_SN.Name = "tbo_ExpectedModule_SN"
        Me.tbo_ExpectedModule_SN.Size = New System.Drawing.Size(88, 20)
        Me.tbo_ExpectedModule_SN.TabIndex = 823
        Me.tbo_ExpectedModule_SN.Text = "- - -"
        Me.tbo_ExpectedModule_SN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedExtensionModuleSN
        '
        Me.tbo_ExpectedExtensionModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedExtensionModuleSN.Location = New System.Drawing.Point(417, 573)
        Me.tbo_ExpectedExtensionModuleSN.Name = "tbo_ExpectedExtensionModuleSN"
        Me.tbo_ExpectedExtensionModuleSN.Size = New System.Drawing.Size(88, 20)
        Me.tbo_ExpectedExtensionModuleSN.TabIndex = 822
        Me.tbo_ExpectedExtensionModuleSN.Text = "- - -"
        Me.tbo_ExpectedExtensionModuleSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExtensionModuleSN_Desc
        '
        Me.lbl_ExtensionModuleSN_Desc.AutoSize = True
        Me.lbl_ExtensionModuleSN_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbl_ExtensionModuleSN_Desc.Location = New System.Drawing.Point(414, 558)
        Me.lbl_ExtensionModuleSN_Desc.Name = "lbl_ExtensionModuleSN_Desc"
        Me.lbl_ExtensionModuleSN_Desc.Size = New System.Drawing.Size(95, 13)
        Me.lbl_ExtensionModuleSN_Desc.TabIndex = 821
        Me.lbl_ExtensionModuleSN_Desc.Text = "- External Module -"
        Me.lbl_ExtensionModuleSN_Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtensionModuleReadSN
        '
        Me.lbl_ExtensionModuleReadSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtensionModuleReadSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtensionModuleReadSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtensionModuleReadSN.Location = New System.Drawing.Point(417, 594)
        Me.lbl_ExtensionModuleReadSN.Name = "lbl_ExtensionModuleReadSN"
        Me.lbl_ExtensionModuleReadSN.Size = New System.Drawing.Size(88, 20)
        Me.lbl_ExtensionModuleReadSN.TabIndex = 820
        Me.lbl_ExtensionModuleReadSN.Text = " - - - "
        Me.lbl_ExtensionModuleReadSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ICM_SR_SN_Desc
        '
        Me.lbl_ICM_SR_SN_Desc.AutoSize = True
        Me.lbl_ICM_SR_SN_Desc.Location = New System.Drawing.Point(331, 558)
        Me.lbl_ICM_SR_SN_Desc.Name = "lbl_ICM_SR_SN_Desc"
        Me.lbl_ICM_SR_SN_Desc.Size = New System.Drawing.Size(80, 13)
        Me.lbl_ICM_SR_SN_Desc.TabIndex = 819
        Me.lbl_ICM_SR_SN_Desc.Text = "----- ICM SR -----"
        Me.lbl_ICM_SR_SN_Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadModuleSNIntoExpectedModuleSN
        '
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(645, 573)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Name = "btn_MigrateReadModuleSNIntoExpectedModuleSN"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Size = New System.Drawing.Size(201, 41)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.TabIndex = 817
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.UseVisualStyleBackColor = True
        '
        'lbl_ReadSN
        '
        Me.lbl_ReadSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ReadSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ReadSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReadSN.Location = New System.Drawing.Point(327, 594)
        Me.lbl_ReadSN.Name = "lbl_ReadSN"
        Me.lbl_ReadSN.Size = New System.Drawing.Size(88, 20)
        Me.lbl_ReadSN.TabIndex = 818
        Me.lbl_ReadSN.Text = " - - - "
        Me.lbl_ReadSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_SerialNumbersExpected
        '
        Me.lbl_SerialNumbersExpected.AutoSize = True
        Me.lbl_SerialNumbersExpected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SerialNumbersExpected.Location = New System.Drawing.Point(275, 576)
        Me.lbl_SerialNumbersExpected.Name = "lbl_SerialNumbersExpected"
        Me.lbl_SerialNumbersExpected.Size = New System.Drawing.Size(52, 13)
        Me.lbl_SerialNumbersExpected.TabIndex = 789
        Me.lbl_SerialNumbersExpected.Text = "Expected"
        '
        'lbl_SerialNumbersRead
        '
        Me.lbl_SerialNumbersRead.AutoSize = True
        Me.lbl_SerialNumbersRead.Location = New System.Drawing.Point(275, 598)
        Me.lbl_SerialNumbersRead.Name = "lbl_SerialNumbersRead"
        Me.lbl_SerialNumbersRead.Size = New System.Drawing.Size(33, 13)
        Me.lbl_SerialNumbersRead.TabIndex = 788
        Me.lbl_SerialNumbersRead.Text = "Read"
        '
        'lbl_SerialNumbersRect
        '
        Me.lbl_SerialNumbersRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialNumbersRect.Location = New System.Drawing.Point(269, 551)
        Me.lbl_SerialNumbersRect.Name = "lbl_SerialNumbersRect"
        Me.lbl_SerialNumbersRect.Size = New System.Drawing.Size(586, 72)
        Me.lbl_SerialNumbersRect.TabIndex = 825
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(911, 154)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 49
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(911, 175)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(1008, 154)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 45
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(1008, 175)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 47
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Location = New System.Drawing.Point(865, 158)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "+1,2V"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label23.Location = New System.Drawing.Point(865, 179)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "+2,5V"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Location = New System.Drawing.Point(965, 158)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "+3,3V"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Location = New System.Drawing.Point(965, 179)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "+5,0V"
        '
        'btn_ReadOnBoardADCUserOffsetGain
        '
        Me.btn_ReadOnBoardADCUserOffsetGain.Location = New System.Drawing.Point(48, 423)
        Me.btn_ReadOnBoardADCUserOffsetGain.Name = "btn_ReadOnBoardADCUserOffsetGain"
        Me.btn_ReadOnBoardADCUserOffsetGain.Size = New System.Drawing.Size(121, 23)
        Me.btn_ReadOnBoardADCUserOffsetGain.TabIndex = 707
        Me.btn_ReadOnBoardADCUserOffsetGain.Text = "Read from RAM"
        Me.btn_ReadOnBoardADCUserOffsetGain.UseVisualStyleBackColor = True
        Me.btn_ReadOnBoardADCUserOffsetGain.Visible = False
        '
        'lbl_User
        '
        Me.lbl_User.AutoSize = True
        Me.lbl_User.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_User.Location = New System.Drawing.Point(46, 283)
        Me.lbl_User.Name = "lbl_User"
        Me.lbl_User.Size = New System.Drawing.Size(125, 13)
        Me.lbl_User.TabIndex = 700
        Me.lbl_User.Text = "---------- User -----------"
        Me.lbl_User.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(9, 269)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(101, 13)
        Me.Label94.TabIndex = 691
        Me.Label94.Text = "ICM OnBoard ADCs"
        '
        'lbl_OnBoardADC_UserOffsetGainCH4
        '
        Me.lbl_OnBoardADC_UserOffsetGainCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_OnBoardADC_UserOffsetGainCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Location = New System.Drawing.Point(9, 374)
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Name = "lbl_OnBoardADC_UserOffsetGainCH4"
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Size = New System.Drawing.Size(36, 18)
        Me.lbl_OnBoardADC_UserOffsetGainCH4.TabIndex = 686
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Text = "CH 4"
        Me.lbl_OnBoardADC_UserOffsetGainCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnBoardADC_UserOffsetGainCH3
        '
        Me.lbl_OnBoardADC_UserOffsetGainCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_OnBoardADC_UserOffsetGainCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Location = New System.Drawing.Point(9, 353)
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Name = "lbl_OnBoardADC_UserOffsetGainCH3"
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Size = New System.Drawing.Size(36, 18)
        Me.lbl_OnBoardADC_UserOffsetGainCH3.TabIndex = 685
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Text = "CH 3"
        Me.lbl_OnBoardADC_UserOffsetGainCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnBoardADC_UserOffsetGainCH2
        '
        Me.lbl_OnBoardADC_UserOffsetGainCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_OnBoardADC_UserOffsetGainCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnBoardADC_UserOffsetGainCH2.Location = New System.Drawing.Point(9, 332)
        Me.lbl_OnBoardADC_UserOffsetGainCH2.Name = "lbl_OnBoardADC_UserOffsetGainCH2"
        Me.lbl_OnBoardADC_UserOffsetGainCH2.Size = New System.Drawing.Size(36, 18)
        Me.lbl_OnBoardADC_UserOffsetGainCH2.TabIndex = 684
        Me.lbl_OnBoardADC_UserOffsetGainCH2.Text = "CH 2"
        Me.lbl_OnBoardADC_UserOffsetGainCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnBoardADC_UserOffsetGainCH1
        '
        Me.lbl_OnBoardADC_UserOffsetGainCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_OnBoardADC_UserOffsetGainCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Location = New System.Drawing.Point(9, 311)
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Name = "lbl_OnBoardADC_UserOffsetGainCH1"
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Size = New System.Drawing.Size(36, 18)
        Me.lbl_OnBoardADC_UserOffsetGainCH1.TabIndex = 683
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Text = "CH 1"
        Me.lbl_OnBoardADC_UserOffsetGainCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_OnBoardADC_UserOffsetCH4
        '
        Me.tbo_OnBoardADC_UserOffsetCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH4.Location = New System.Drawing.Point(49, 374)
        Me.tbo_OnBoardADC_UserOffsetCH4.Name = "tbo_OnBoardADC_UserOffsetCH4"
        Me.tbo_OnBoardADC_UserOffsetCH4.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH4.TabIndex = 681
        Me.tbo_OnBoardADC_UserOffsetCH4.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserOffsetCH3
        '
        Me.tbo_OnBoardADC_UserOffsetCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH3.Location = New System.Drawing.Point(49, 353)
        Me.tbo_OnBoardADC_UserOffsetCH3.Name = "tbo_OnBoardADC_UserOffsetCH3"
        Me.tbo_OnBoardADC_UserOffsetCH3.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH3.TabIndex = 682
        Me.tbo_OnBoardADC_UserOffsetCH3.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserOffsetCH2
        '
        Me.tbo_OnBoardADC_UserOffsetCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH2.Location = New System.Drawing.Point(49, 332)
        Me.tbo_OnBoardADC_UserOffsetCH2.Name = "tbo_OnBoardADC_UserOffsetCH2"
        Me.tbo_OnBoardADC_UserOffsetCH2.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH2.TabIndex = 680
        Me.tbo_OnBoardADC_UserOffsetCH2.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserOffsetCH1
        '
        Me.tbo_OnBoardADC_UserOffsetCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH1.Location = New System.Drawing.Point(49, 311)
        Me.tbo_OnBoardADC_UserOffsetCH1.Name = "tbo_OnBoardADC_UserOffsetCH1"
        Me.tbo_OnBoardADC_UserOffsetCH1.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH1.TabIndex = 679
        Me.tbo_OnBoardADC_UserOffsetCH1.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_UserOffset
        '
        Me.lbl_UserOffset.AutoSize = True
        Me.lbl_UserOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserOffset.Location = New System.Drawing.Point(44, 296)
        Me.lbl_UserOffset.Name = "lbl_UserOffset"
        Me.lbl_UserOffset.Size = New System.Drawing.Size(65, 13)
        Me.lbl_UserOffset.TabIndex = 678
        Me.lbl_UserOffset.Text = "-- Offset --"
        Me.lbl_UserOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_UserGain
        '
        Me.lbl_UserGain.AutoSize = True
        Me.lbl_UserGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserGain.Location = New System.Drawing.Point(107, 296)
        Me.lbl_UserGain.Name = "lbl_UserGain"
        Me.lbl_UserGain.Size = New System.Drawing.Size(65, 13)
        Me.lbl_UserGain.TabIndex = 677
        Me.lbl_UserGain.Text = "--- Gain ---"
        Me.lbl_UserGain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_WriteOnBoardADCUserOffsetGain
        '
        Me.btn_WriteOnBoardADCUserOffsetGain.Location = New System.Drawing.Point(48, 397)
        Me.btn_WriteOnBoardADCUserOffsetGain.Name = "btn_WriteOnBoardADCUserOffsetGain"
        Me.btn_WriteOnBoardADCUserOffsetGain.Size = New System.Drawing.Size(121, 23)
        Me.btn_WriteOnBoardADCUserOffsetGain.TabIndex = 676
        Me.btn_WriteOnBoardADCUserOffsetGain.Text = "Write into RAM"
        Me.btn_WriteOnBoardADCUserOffsetGain.UseVisualStyleBackColor = True
        '
        'tbo_OnBoardADC_UserGainCH4
        '
        Me.tbo_OnBoardADC_UserGainCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH4.Location = New System.Drawing.Point(111, 374)
        Me.tbo_OnBoardADC_UserGainCH4.Name = "tbo_OnBoardADC_UserGainCH4"
        Me.tbo_OnBoardADC_UserGainCH4.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH4.TabIndex = 674
        Me.tbo_OnBoardADC_UserGainCH4.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserGainCH3
        '
        Me.tbo_OnBoardADC_UserGainCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH3.Location = New System.Drawing.Point(111, 353)
        Me.tbo_OnBoardADC_UserGainCH3.Name = "tbo_OnBoardADC_UserGainCH3"
        Me.tbo_OnBoardADC_UserGainCH3.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH3.TabIndex = 675
        Me.tbo_OnBoardADC_UserGainCH3.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserGainCH2
        '
        Me.tbo_OnBoardADC_UserGainCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH2.Location = New System.Drawing.Point(111, 332)
        Me.tbo_OnBoardADC_UserGainCH2.Name = "tbo_OnBoardADC_UserGainCH2"
        Me.tbo_OnBoardADC_UserGainCH2.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH2.TabIndex = 673
        Me.tbo_OnBoardADC_UserGainCH2.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    End Sub

End Class
End Namespace
