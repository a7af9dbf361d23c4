Namespace Power_Config_Advanced
Partial Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ICM_PrimCtrl_7_0))
        Me.lbl_ComparatorModulePosThresholdSetValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue5.TabIndex = 260
        Me.lbl_ComparatorModulePosThresholdSetValue5.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_SerialNumbersExpected.AutoSize = True
        Me.lbl_SerialNumbersExpected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SerialNumbersExpected.Location = New System.Drawing.Point(275, 584)
        Me.lbl_SerialNumbersExpected.Name = "lbl_SerialNumbersExpected"
        Me.lbl_SerialNumbersExpected.Size = New System.Drawing.Size(52, 13)
        Me.lbl_SerialNumbersExpected.TabIndex = 254
        Me.lbl_SerialNumbersExpected.Text = "Expected"
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(6, 494)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 248
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        Me.lbl_SerialNumbersRead.AutoSize = True
        Me.lbl_SerialNumbersRead.Location = New System.Drawing.Point(275, 606)
        Me.lbl_SerialNumbersRead.Name = "lbl_SerialNumbersRead"
        Me.lbl_SerialNumbersRead.Size = New System.Drawing.Size(33, 13)
        Me.lbl_SerialNumbersRead.TabIndex = 247
        Me.lbl_SerialNumbersRead.Text = "Read"
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(6, 557)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(315, 450)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "measured (raw)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(317, 421)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "neg. measured"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(359, 291)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Name.TabIndex = 85
        Me.lbl_Name.Text = "Name"
        Me.lbl_posMeas.AutoSize = True
        Me.lbl_posMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_posMeas.Location = New System.Drawing.Point(318, 366)
        Me.lbl_posMeas.Name = "lbl_posMeas"
        Me.lbl_posMeas.Size = New System.Drawing.Size(76, 13)
        Me.lbl_posMeas.TabIndex = 85
        Me.lbl_posMeas.Text = "pos. measured"
        Me.lbl_posMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Location = New System.Drawing.Point(627, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Name = "lbl_ComparatorModuleMeasNegThresholdValue4"
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.TabIndex = 84
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectMeasValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue4.Location = New System.Drawing.Point(627, 444)
        Me.lbl_ComparatorModuleDirectMeasValue4.Name = "lbl_ComparatorModuleDirectMeasValue4"
        Me.lbl_ComparatorModuleDirectMeasValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue4.TabIndex = 83
        Me.lbl_ComparatorModuleDirectMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterMeasValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue4.Location = New System.Drawing.Point(627, 472)
        Me.lbl_ComparatorModuleFilterMeasValue4.Name = "lbl_ComparatorModuleFilterMeasValue4"
        Me.lbl_ComparatorModuleFilterMeasValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue4.TabIndex = 82
        Me.lbl_ComparatorModuleFilterMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Location = New System.Drawing.Point(627, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Name = "lbl_ComparatorModuleMeasPosThresholdValue4"
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.TabIndex = 81
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Location = New System.Drawing.Point(550, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Name = "lbl_ComparatorModuleMeasNegThresholdValue3"
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.TabIndex = 80
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectMeasValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue3.Location = New System.Drawing.Point(550, 444)
        Me.lbl_ComparatorModuleDirectMeasValue3.Name = "lbl_ComparatorModuleDirectMeasValue3"
        Me.lbl_ComparatorModuleDirectMeasValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue3.TabIndex = 79
        Me.lbl_ComparatorModuleDirectMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterMeasValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue3.Location = New System.Drawing.Point(550, 472)
        Me.lbl_ComparatorModuleFilterMeasValue3.Name = "lbl_ComparatorModuleFilterMeasValue3"
        Me.lbl_ComparatorModuleFilterMeasValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue3.TabIndex = 78
        Me.lbl_ComparatorModuleFilterMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Location = New System.Drawing.Point(550, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Name = "lbl_ComparatorModuleMeasPosThresholdValue3"
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.TabIndex = 77
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Location = New System.Drawing.Point(473, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Name = "lbl_ComparatorModuleMeasNegThresholdValue2"
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.TabIndex = 76
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectMeasValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue2.Location = New System.Drawing.Point(473, 444)
        Me.lbl_ComparatorModuleDirectMeasValue2.Name = "lbl_ComparatorModuleDirectMeasValue2"
        Me.lbl_ComparatorModuleDirectMeasValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue2.TabIndex = 75
        Me.lbl_ComparatorModuleDirectMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterMeasValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue2.Location = New System.Drawing.Point(473, 472)
        Me.lbl_ComparatorModuleFilterMeasValue2.Name = "lbl_ComparatorModuleFilterMeasValue2"
        Me.lbl_ComparatorModuleFilterMeasValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue2.TabIndex = 74
        Me.lbl_ComparatorModuleFilterMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Location = New System.Drawing.Point(473, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Name = "lbl_ComparatorModuleMeasPosThresholdValue2"
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.TabIndex = 73
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Location = New System.Drawing.Point(396, 416)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Name = "lbl_ComparatorModuleMeasNegThresholdValue1"
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.TabIndex = 72
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectMeasValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue1.Location = New System.Drawing.Point(396, 444)
        Me.lbl_ComparatorModuleDirectMeasValue1.Name = "lbl_ComparatorModuleDirectMeasValue1"
        Me.lbl_ComparatorModuleDirectMeasValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue1.TabIndex = 71
        Me.lbl_ComparatorModuleDirectMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterMeasValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue1.Location = New System.Drawing.Point(396, 472)
        Me.lbl_ComparatorModuleFilterMeasValue1.Name = "lbl_ComparatorModuleFilterMeasValue1"
        Me.lbl_ComparatorModuleFilterMeasValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue1.TabIndex = 70
        Me.lbl_ComparatorModuleFilterMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Location = New System.Drawing.Point(396, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Name = "lbl_ComparatorModuleMeasPosThresholdValue1"
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.TabIndex = 69
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectMeasValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue5.Location = New System.Drawing.Point(704, 444)
        Me.lbl_ComparatorModuleDirectMeasValue5.Name = "lbl_ComparatorModuleDirectMeasValue5"
        Me.lbl_ComparatorModuleDirectMeasValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue5.TabIndex = 67
        Me.lbl_ComparatorModuleDirectMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterMeasValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue5.Location = New System.Drawing.Point(704, 472)
        Me.lbl_ComparatorModuleFilterMeasValue5.Name = "lbl_ComparatorModuleFilterMeasValue5"
        Me.lbl_ComparatorModuleFilterMeasValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue5.TabIndex = 66
        Me.lbl_ComparatorModuleFilterMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_SerialNumbersRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialNumbersRect.Location = New System.Drawing.Point(269, 559)
        Me.lbl_SerialNumbersRect.Name = "lbl_SerialNumbersRect"
        Me.lbl_SerialNumbersRect.Size = New System.Drawing.Size(586, 72)
        Me.lbl_SerialNumbersRect.TabIndex = 648
        Me.lbl_ComparatorsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorsRect.Location = New System.Drawing.Point(269, 275)
        Me.lbl_ComparatorsRect.Name = "lbl_ComparatorsRect"
        Me.lbl_ComparatorsRect.Size = New System.Drawing.Size(586, 270)
        Me.lbl_ComparatorsRect.TabIndex = 648
        Me.pb_ModuleImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pb_ModuleImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb_ModuleImage.ErrorImage = Nothing
        Me.pb_ModuleImage.Image = CType(resources.GetObject("pb_ModuleImage.Image"), System.Drawing.Image)
        Me.pb_ModuleImage.InitialImage = Nothing
        Me.pb_ModuleImage.Location = New System.Drawing.Point(6, 6)
        Me.pb_ModuleImage.Name = "pb_ModuleImage"
        Me.pb_ModuleImage.Size = New System.Drawing.Size(849, 260)
        Me.pb_ModuleImage.TabIndex = 737
        Me.pb_ModuleImage.TabStop = False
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
        Me.tabctl_FunctionalityCollection.Size = New System.Drawing.Size(1140, 675)
        Me.tabctl_FunctionalityCollection.TabIndex = 114
        Me.tabpg_ControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ActualValueC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ActualValueC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_SetValueC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_SetValueC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ADCSelectActualValueC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ADCSelectActualValueC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_Adder2Summand2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_Adder2Summand1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_UdCorrection_0_CtrlValue)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_PWMSetValue_0)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_SetValueC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ActualValueC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_UdCorrection_0_ActualValue)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ADCSelectActualValueC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_OptExtD14_OptSigSel)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ICM_D63_OptSigSel)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label9)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label10)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_CtrlEnDelay)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label6)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputAdder2Summand2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputAdder1Summand2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputC1C2C3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.bl_UdCorrection_0_OutDesc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.bl_UdCorrection_0_Out)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder2Summand2_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder1Summand2_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder2Summand2_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder1Summand2_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ADCSelectActualValueC3_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ADCSelectActualValueC3_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ADCSelectActualValueC2_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ADCSelectActualValueC2_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ADCSelectActualValueC1_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ADCSelectActualValueC1_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DeltaC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DeltaC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DeltaC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP069_71_48_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP089_71_48_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DiffC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DiffC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CurValC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CurValC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC3_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC3_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC2_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC2_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP079_71_48_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DiffC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC1_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CurValC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC1_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_GreekSumSignAdder2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_GreekSumSignAdder1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMOutDesc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder2Desc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder1Desc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OptExtD14_OptSigSel)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ICM_D63_OptSigSel)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lvl_SetValue_B_V)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValue_A_V)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosingSec)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnablesSec)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lcl_ChargingTimeForTheCapacitorBankSec)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueB)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueA)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMOut)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder2SumOut)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_WriteControllerConfigurationIntoModuleRAM)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder1SumOut)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder2Summand1_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder1Summand1_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder2Summand1_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder1Summand1_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_lUdCorrection_0_ActualValue_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_lUdCorrection_0_ActualValue_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrection_0_InValue)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_TimeSettingsHeadline)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_TimeSettingsRect)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValueSettingsHeadline)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValueSettingsRect)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Misc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ControllerConfiguration_Misc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.dmc_DifferenceMultiplierControl3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.dmc_DifferenceMultiplierControl1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.dmc_DifferenceMultiplierControl2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.picc_PIController1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.picc_PIController2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.picc_PIController3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.udcc_UdCorrectionControl0)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.mmc_Adder2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.mmc_Adder1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.pwmc_PWM1)
        Me.tabpg_ControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_ControllerConfiguration.Name = "tabpg_ControllerConfiguration"
        Me.tabpg_ControllerConfiguration.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_ControllerConfiguration.TabIndex = 2
        Me.tabpg_ControllerConfiguration.Text = "Controller configuration"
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
        'muxc_UdCorrection_0_ActualValue
        '
        Me.muxc_UdCorrection_0_ActualValue.Location = New System.Drawing.Point(765, 113)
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
        'muxc_ActualValueC1
        '
        Me.muxc_ActualValueC1.Location = New System.Drawing.Point(124, 67)
        Me.muxc_ActualValueC1.Name = "muxc_ActualValueC1"
        Me.muxc_ActualValueC1.pbExpandControlButtonVisible = False
        Me.muxc_ActualValueC1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ActualValueC1.pbUserChangedControlSettings = False
        Me.muxc_ActualValueC1.piControlLargeWidth = 200
        Me.muxc_ActualValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 160
        Me.muxc_ActualValueC1.psControlName = "Multiplexer"
        Me.muxc_ActualValueC1.Size = New System.Drawing.Size(200, 25)
        Me.muxc_ActualValueC1.TabIndex = 436
        '
        'muxc_SetValueC1
        '
        Me.muxc_SetValueC1.Location = New System.Drawing.Point(95, 9)
        Me.muxc_SetValueC1.Name = "muxc_SetValueC1"
        Me.muxc_SetValueC1.pbExpandControlButtonVisible = False
        Me.muxc_SetValueC1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_SetValueC1.pbUserChangedControlSettings = False
        Me.muxc_SetValueC1.piControlLargeWidth = 205
        Me.muxc_SetValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 170
        Me.muxc_SetValueC1.psControlName = "Multiplexer"
        Me.muxc_SetValueC1.Size = New System.Drawing.Size(205, 25)
        Me.muxc_SetValueC1.TabIndex = 426
        '
        'muxc_PWMSetValue_0
        '
        Me.muxc_PWMSetValue_0.Location = New System.Drawing.Point(567, 180)
        Me.muxc_PWMSetValue_0.Name = "muxc_PWMSetValue_0"
        Me.muxc_PWMSetValue_0.pbExpandControlButtonVisible = False
        Me.muxc_PWMSetValue_0.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_PWMSetValue_0.pbUserChangedControlSettings = False
        Me.muxc_PWMSetValue_0.piControlLargeWidth = 190
        Me.muxc_PWMSetValue_0.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.muxc_PWMSetValue_0.psControlName = "Multiplexer"
        Me.muxc_PWMSetValue_0.Size = New System.Drawing.Size(190, 25)
        Me.muxc_PWMSetValue_0.TabIndex = 209
        '
        'muxc_UdCorrection_0_CtrlValue
        '
        Me.muxc_UdCorrection_0_CtrlValue.Location = New System.Drawing.Point(765, 77)
        Me.muxc_UdCorrection_0_CtrlValue.Name = "muxc_UdCorrection_0_CtrlValue"
        Me.muxc_UdCorrection_0_CtrlValue.pbExpandControlButtonVisible = False
        Me.muxc_UdCorrection_0_CtrlValue.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_UdCorrection_0_CtrlValue.pbUserChangedControlSettings = False
        Me.muxc_UdCorrection_0_CtrlValue.piControlLargeWidth = 190
        Me.muxc_UdCorrection_0_CtrlValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.muxc_UdCorrection_0_CtrlValue.psControlName = "Multiplexer"
        Me.muxc_UdCorrection_0_CtrlValue.Size = New System.Drawing.Size(190, 25)
        Me.muxc_UdCorrection_0_CtrlValue.TabIndex = 277
        '
        'muxc_Adder1Summand1
        '
        Me.muxc_Adder1Summand1.Location = New System.Drawing.Point(567, 47)
        Me.muxc_Adder1Summand1.Name = "muxc_Adder1Summand1"
        Me.muxc_Adder1Summand1.pbExpandControlButtonVisible = False
        Me.muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder1Summand1.pbUserChangedControlSettings = False
        Me.muxc_Adder1Summand1.piControlLargeWidth = 195
        Me.muxc_Adder1Summand1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.muxc_Adder1Summand1.psControlName = "Multiplexer"
        Me.muxc_Adder1Summand1.Size = New System.Drawing.Size(195, 25)
        Me.muxc_Adder1Summand1.TabIndex = 164
        '
        'muxc_Adder1Summand2
        '
        Me.muxc_Adder1Summand2.Location = New System.Drawing.Point(567, 103)
        Me.muxc_Adder1Summand2.Name = "muxc_Adder1Summand2"
        Me.muxc_Adder1Summand2.pbExpandControlButtonVisible = False
        Me.muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder1Summand2.pbUserChangedControlSettings = False
        Me.muxc_Adder1Summand2.piControlLargeWidth = 195
        Me.muxc_Adder1Summand2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.muxc_Adder1Summand2.psControlName = "Multiplexer"
        Me.muxc_Adder1Summand2.Size = New System.Drawing.Size(195, 25)
        Me.muxc_Adder1Summand2.TabIndex = 165
        '
        'muxc_Adder2Summand1
        '
        Me.muxc_Adder2Summand1.Location = New System.Drawing.Point(567, 344)
        Me.muxc_Adder2Summand1.Name = "muxc_Adder2Summand1"
        Me.muxc_Adder2Summand1.pbExpandControlButtonVisible = False
        Me.muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder2Summand1.pbUserChangedControlSettings = False
        Me.muxc_Adder2Summand1.piControlLargeWidth = 195
        Me.muxc_Adder2Summand1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.muxc_Adder2Summand1.psControlName = "Multiplexer"
        Me.muxc_Adder2Summand1.Size = New System.Drawing.Size(195, 25)
        Me.muxc_Adder2Summand1.TabIndex = 164
        '
        'muxc_Adder2Summand2
        '
        Me.muxc_Adder2Summand2.Location = New System.Drawing.Point(567, 400)
        Me.muxc_Adder2Summand2.Name = "muxc_Adder2Summand2"
        Me.muxc_Adder2Summand2.pbExpandControlButtonVisible = False
        Me.muxc_Adder2Summand2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder2Summand2.pbUserChangedControlSettings = False
        Me.muxc_Adder2Summand2.piControlLargeWidth = 195
        Me.muxc_Adder2Summand2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.muxc_Adder2Summand2.psControlName = "Multiplexer"
        Me.muxc_Adder2Summand2.Size = New System.Drawing.Size(195, 25)
        Me.muxc_Adder2Summand2.TabIndex = 165
        '
        'muxc_ADCSelectActualValueC2
        '
        Me.muxc_ADCSelectActualValueC2.Location = New System.Drawing.Point(4, 185)
        Me.muxc_ADCSelectActualValueC2.Name = "muxc_ADCSelectActualValueC2"
        Me.muxc_ADCSelectActualValueC2.pbExpandControlButtonVisible = False
        Me.muxc_ADCSelectActualValueC2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ADCSelectActualValueC2.pbUserChangedControlSettings = False
        Me.muxc_ADCSelectActualValueC2.piControlLargeWidth = 240
        Me.muxc_ADCSelectActualValueC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 240
        Me.muxc_ADCSelectActualValueC2.psControlName = "Multiplexer"
        Me.muxc_ADCSelectActualValueC2.Size = New System.Drawing.Size(240, 25)
        Me.muxc_ADCSelectActualValueC2.TabIndex = 424
        '
        'muxc_ADCSelectActualValueC3
        '
        Me.muxc_ADCSelectActualValueC3.Location = New System.Drawing.Point(4, 333)
        Me.muxc_ADCSelectActualValueC3.Name = "muxc_ADCSelectActualValueC3"
        Me.muxc_ADCSelectActualValueC3.pbExpandControlButtonVisible = False
        Me.muxc_ADCSelectActualValueC3.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ADCSelectActualValueC3.pbUserChangedControlSettings = False
        Me.muxc_ADCSelectActualValueC3.piControlLargeWidth = 240
        Me.muxc_ADCSelectActualValueC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 240
        Me.muxc_ADCSelectActualValueC3.psControlName = "Multiplexer"
        Me.muxc_ADCSelectActualValueC3.Size = New System.Drawing.Size(240, 25)
        Me.muxc_ADCSelectActualValueC3.TabIndex = 425
        '
        'muxc_SetValueC2
        '
        Me.muxc_SetValueC2.Location = New System.Drawing.Point(95, 156)
        Me.muxc_SetValueC2.Name = "muxc_SetValueC2"
        Me.muxc_SetValueC2.pbExpandControlButtonVisible = False
        Me.muxc_SetValueC2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_SetValueC2.pbUserChangedControlSettings = False
        Me.muxc_SetValueC2.piControlLargeWidth = 205
        Me.muxc_SetValueC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 170
        Me.muxc_SetValueC2.psControlName = "Multiplexer"
        Me.muxc_SetValueC2.Size = New System.Drawing.Size(205, 25)
        Me.muxc_SetValueC2.TabIndex = 423
        '
        'muxc_SetValueC3
        '
        Me.muxc_SetValueC3.Location = New System.Drawing.Point(95, 304)
        Me.muxc_SetValueC3.Name = "muxc_SetValueC3"
        Me.muxc_SetValueC3.pbExpandControlButtonVisible = False
        Me.muxc_SetValueC3.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_SetValueC3.pbUserChangedControlSettings = False
        Me.muxc_SetValueC3.piControlLargeWidth = 205
        Me.muxc_SetValueC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 170
        Me.muxc_SetValueC3.psControlName = "Multiplexer"
        Me.muxc_SetValueC3.Size = New System.Drawing.Size(205, 25)
        Me.muxc_SetValueC3.TabIndex = 422
        '
        'muxc_ActualValueC2
        '
        Me.muxc_ActualValueC2.Location = New System.Drawing.Point(124, 215)
        Me.muxc_ActualValueC2.Name = "muxc_ActualValueC2"
        Me.muxc_ActualValueC2.pbExpandControlButtonVisible = False
        Me.muxc_ActualValueC2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ActualValueC2.pbUserChangedControlSettings = False
        Me.muxc_ActualValueC2.piControlLargeWidth = 200
        Me.muxc_ActualValueC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 160
        Me.muxc_ActualValueC2.psControlName = "Multiplexer"
        Me.muxc_ActualValueC2.Size = New System.Drawing.Size(200, 25)
        Me.muxc_ActualValueC2.TabIndex = 424
        '
        'muxc_ActualValueC3
        '
        Me.muxc_ActualValueC3.Location = New System.Drawing.Point(124, 362)
        Me.muxc_ActualValueC3.Name = "muxc_ActualValueC3"
        Me.muxc_ActualValueC3.pbExpandControlButtonVisible = False
        Me.muxc_ActualValueC3.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ActualValueC3.pbUserChangedControlSettings = False
        Me.muxc_ActualValueC3.piControlLargeWidth = 200
        Me.muxc_ActualValueC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 160
        Me.muxc_ActualValueC3.psControlName = "Multiplexer"
        Me.muxc_ActualValueC3.Size = New System.Drawing.Size(200, 25)
        Me.muxc_ActualValueC3.TabIndex = 425
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 624)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 684
        Me.Label9.Text = "Ctrl En Delay"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(285, 621)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 685
        Me.Label10.Text = "µs"
        '
        'tbo_CtrlEnDelay
        '
        Me.tbo_CtrlEnDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_CtrlEnDelay.Location = New System.Drawing.Point(217, 621)
        Me.tbo_CtrlEnDelay.Name = "tbo_CtrlEnDelay"
        Me.tbo_CtrlEnDelay.Size = New System.Drawing.Size(62, 20)
        Me.tbo_CtrlEnDelay.TabIndex = 683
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
        'bl_UdCorrection_0_OutDesc
        '
        Me.bl_UdCorrection_0_OutDesc.AutoSize = True
        Me.bl_UdCorrection_0_OutDesc.Location = New System.Drawing.Point(1016, 105)
        Me.bl_UdCorrection_0_OutDesc.Name = "bl_UdCorrection_0_OutDesc"
        Me.bl_UdCorrection_0_OutDesc.Size = New System.Drawing.Size(79, 13)
        Me.bl_UdCorrection_0_OutDesc.TabIndex = 466
        Me.bl_UdCorrection_0_OutDesc.Text = "Ud Corr. 0° Out"
        '
        'bl_UdCorrection_0_Out
        '
        Me.bl_UdCorrection_0_Out.BackColor = System.Drawing.Color.Black
        Me.bl_UdCorrection_0_Out.Enabled = False
        Me.bl_UdCorrection_0_Out.Location = New System.Drawing.Point(1053, 89)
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
    End Sub
End Class
End Namespace
