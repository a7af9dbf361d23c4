Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = _
            New System.ComponentModel.ComponentResourceManager(GetType(frm_NC_TestFacility_7_1))
        Me.lbl_ComparatorModulePosThresholdSetValue2.Name = "lbl_ComparatorModulePosThresholdSetValue2"
        Me.lbl_ComparatorModulePosThresholdSetValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue2.TabIndex = 854
        Me.lbl_ComparatorModulePosThresholdSetValue2.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue1
        '
        Me.lbl_ComparatorModulePosThresholdSetValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue1.Location = New System.Drawing.Point(292, 379)
        Me.lbl_ComparatorModulePosThresholdSetValue1.Name = "lbl_ComparatorModulePosThresholdSetValue1"
        Me.lbl_ComparatorModulePosThresholdSetValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue1.TabIndex = 853
        Me.lbl_ComparatorModulePosThresholdSetValue1.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue5
        '
        Me.lbl_ComparatorModulePosThresholdSetValue5.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue5.Location = New System.Drawing.Point(600, 379)
        Me.lbl_ComparatorModulePosThresholdSetValue5.Name = "lbl_ComparatorModulePosThresholdSetValue5"
        Me.lbl_ComparatorModulePosThresholdSetValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue5.TabIndex = 852
        Me.lbl_ComparatorModulePosThresholdSetValue5.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(211, 497)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 850
        Me.Label10.Text = "measured (raw)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(213, 468)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 13)
        Me.Label15.TabIndex = 849
        Me.Label15.Text = "neg. measured"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(255, 338)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Name.TabIndex = 847
        Me.lbl_Name.Text = "Name"
        '
        'lbl_posMeas
        '
        Me.lbl_posMeas.AutoSize = True
        Me.lbl_posMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_posMeas.Location = New System.Drawing.Point(214, 413)
        Me.lbl_posMeas.Name = "lbl_posMeas"
        Me.lbl_posMeas.Size = New System.Drawing.Size(76, 13)
        Me.lbl_posMeas.TabIndex = 848
        Me.lbl_posMeas.Text = "pos. measured"
        Me.lbl_posMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ComparatorModuleMeasNegThresholdValue4
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Location = New System.Drawing.Point(523, 463)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Name = "lbl_ComparatorModuleMeasNegThresholdValue4"
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.TabIndex = 846
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue4
        '
        Me.lbl_ComparatorModuleDirectMeasValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue4.Location = New System.Drawing.Point(523, 491)
        Me.lbl_ComparatorModuleDirectMeasValue4.Name = "lbl_ComparatorModuleDirectMeasValue4"
        Me.lbl_ComparatorModuleDirectMeasValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue4.TabIndex = 845
        Me.lbl_ComparatorModuleDirectMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue4
        '
        Me.lbl_ComparatorModuleFilterMeasValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue4.Location = New System.Drawing.Point(523, 519)
        Me.lbl_ComparatorModuleFilterMeasValue4.Name = "lbl_ComparatorModuleFilterMeasValue4"
        Me.lbl_ComparatorModuleFilterMeasValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue4.TabIndex = 844
        Me.lbl_ComparatorModuleFilterMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue4
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Location = New System.Drawing.Point(523, 407)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Name = "lbl_ComparatorModuleMeasPosThresholdValue4"
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.TabIndex = 843
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue3
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Location = New System.Drawing.Point(446, 463)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Name = "lbl_ComparatorModuleMeasNegThresholdValue3"
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.TabIndex = 842
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue3
        '
        Me.lbl_ComparatorModuleDirectMeasValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue3.Location = New System.Drawing.Point(446, 491)
        Me.lbl_ComparatorModuleDirectMeasValue3.Name = "lbl_ComparatorModuleDirectMeasValue3"
        Me.lbl_ComparatorModuleDirectMeasValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue3.TabIndex = 841
        Me.lbl_ComparatorModuleDirectMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue3
        '
        Me.lbl_ComparatorModuleFilterMeasValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue3.Location = New System.Drawing.Point(446, 519)
        Me.lbl_ComparatorModuleFilterMeasValue3.Name = "lbl_ComparatorModuleFilterMeasValue3"
        Me.lbl_ComparatorModuleFilterMeasValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue3.TabIndex = 840
        Me.lbl_ComparatorModuleFilterMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue3
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Location = New System.Drawing.Point(446, 407)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Name = "lbl_ComparatorModuleMeasPosThresholdValue3"
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.TabIndex = 839
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue2
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Location = New System.Drawing.Point(369, 463)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Name = "lbl_ComparatorModuleMeasNegThresholdValue2"
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.TabIndex = 838
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue2
        '
        Me.lbl_ComparatorModuleDirectMeasValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue2.Location = New System.Drawing.Point(369, 491)
        Me.lbl_ComparatorModuleDirectMeasValue2.Name = "lbl_ComparatorModuleDirectMeasValue2"
        Me.lbl_ComparatorModuleDirectMeasValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue2.TabIndex = 837
        Me.lbl_ComparatorModuleDirectMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue2
        '
        Me.lbl_ComparatorModuleFilterMeasValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue2.Location = New System.Drawing.Point(369, 519)
        Me.lbl_ComparatorModuleFilterMeasValue2.Name = "lbl_ComparatorModuleFilterMeasValue2"
        Me.lbl_ComparatorModuleFilterMeasValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue2.TabIndex = 836
        Me.lbl_ComparatorModuleFilterMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue2
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Location = New System.Drawing.Point(369, 407)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Name = "lbl_ComparatorModuleMeasPosThresholdValue2"
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.TabIndex = 835
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue1
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Location = New System.Drawing.Point(292, 463)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Name = "lbl_ComparatorModuleMeasNegThresholdValue1"
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.TabIndex = 834
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue1
        '
        Me.lbl_ComparatorModuleDirectMeasValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue1.Location = New System.Drawing.Point(292, 491)
        Me.lbl_ComparatorModuleDirectMeasValue1.Name = "lbl_ComparatorModuleDirectMeasValue1"
        Me.lbl_ComparatorModuleDirectMeasValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue1.TabIndex = 833
        Me.lbl_ComparatorModuleDirectMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue1
        '
        Me.lbl_ComparatorModuleFilterMeasValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue1.Location = New System.Drawing.Point(292, 519)
        Me.lbl_ComparatorModuleFilterMeasValue1.Name = "lbl_ComparatorModuleFilterMeasValue1"
        Me.lbl_ComparatorModuleFilterMeasValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue1.TabIndex = 832
        Me.lbl_ComparatorModuleFilterMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue1
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Location = New System.Drawing.Point(292, 407)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Name = "lbl_ComparatorModuleMeasPosThresholdValue1"
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.TabIndex = 831
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectMeasValue5
        '
        Me.lbl_ComparatorModuleDirectMeasValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectMeasValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectMeasValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectMeasValue5.Location = New System.Drawing.Point(600, 491)
        Me.lbl_ComparatorModuleDirectMeasValue5.Name = "lbl_ComparatorModuleDirectMeasValue5"
        Me.lbl_ComparatorModuleDirectMeasValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleDirectMeasValue5.TabIndex = 830
        Me.lbl_ComparatorModuleDirectMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValue5
        '
        Me.lbl_ComparatorModuleFilterMeasValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValue5.Location = New System.Drawing.Point(600, 519)
        Me.lbl_ComparatorModuleFilterMeasValue5.Name = "lbl_ComparatorModuleFilterMeasValue5"
        Me.lbl_ComparatorModuleFilterMeasValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValue5.TabIndex = 829
        Me.lbl_ComparatorModuleFilterMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorsRect
        '
        Me.lbl_ComparatorsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorsRect.Location = New System.Drawing.Point(165, 322)
        Me.lbl_ComparatorsRect.Name = "lbl_ComparatorsRect"
        Me.lbl_ComparatorsRect.Size = New System.Drawing.Size(586, 230)
        Me.lbl_ComparatorsRect.TabIndex = 879
        '
        'lbl_SerialNumbersHeadline
        '
        Me.lbl_SerialNumbersHeadline.AutoSize = True
        Me.lbl_SerialNumbersHeadline.Location = New System.Drawing.Point(169, 555)
        Me.lbl_SerialNumbersHeadline.Name = "lbl_SerialNumbersHeadline"
        Me.lbl_SerialNumbersHeadline.Size = New System.Drawing.Size(78, 13)
        Me.lbl_SerialNumbersHeadline.TabIndex = 827
        Me.lbl_SerialNumbersHeadline.Text = "Serial Numbers"
        '
        'tbo_ExpectedModule_SN
        '
        Me.tbo_ExpectedModule_SN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedModule_SN.Location = New System.Drawing.Point(223, 586)
        Me.tbo_ExpectedModule_SN.Name = "tbo_ExpectedModule_SN"
        Me.tbo_ExpectedModule_SN.Size = New System.Drawing.Size(88, 20)
        Me.tbo_ExpectedModule_SN.TabIndex = 823
        Me.tbo_ExpectedModule_SN.Text = "- - -"
        Me.tbo_ExpectedModule_SN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedExtensionModuleSN
        '
        Me.tbo_ExpectedExtensionModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedExtensionModuleSN.Location = New System.Drawing.Point(313, 586)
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
        Me.lbl_ExtensionModuleSN_Desc.Location = New System.Drawing.Point(310, 571)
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
        Me.lbl_ExtensionModuleReadSN.Location = New System.Drawing.Point(313, 607)
        Me.lbl_ExtensionModuleReadSN.Name = "lbl_ExtensionModuleReadSN"
        Me.lbl_ExtensionModuleReadSN.Size = New System.Drawing.Size(88, 20)
        Me.lbl_ExtensionModuleReadSN.TabIndex = 820
        Me.lbl_ExtensionModuleReadSN.Text = " - - - "
        Me.lbl_ExtensionModuleReadSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ICM_SN_Desc
        '
        Me.lbl_ICM_SN_Desc.AutoSize = True
        Me.lbl_ICM_SN_Desc.Location = New System.Drawing.Point(221, 571)
        Me.lbl_ICM_SN_Desc.Name = "lbl_ICM_SN_Desc"
        Me.lbl_ICM_SN_Desc.Size = New System.Drawing.Size(91, 13)
        Me.lbl_ICM_SN_Desc.TabIndex = 819
        Me.lbl_ICM_SN_Desc.Text = "----- NCTstFac -----"
        Me.lbl_ICM_SN_Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadModuleSNIntoExpectedModuleSN
        '
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(541, 586)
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
        Me.lbl_ReadSN.Location = New System.Drawing.Point(223, 607)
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
        Me.lbl_SerialNumbersExpected.Location = New System.Drawing.Point(171, 589)
        Me.lbl_SerialNumbersExpected.Name = "lbl_SerialNumbersExpected"
        Me.lbl_SerialNumbersExpected.Size = New System.Drawing.Size(52, 13)
        Me.lbl_SerialNumbersExpected.TabIndex = 789
        Me.lbl_SerialNumbersExpected.Text = "Expected"
        '
        'lbl_SerialNumbersRead
        '
        Me.lbl_SerialNumbersRead.AutoSize = True
        Me.lbl_SerialNumbersRead.Location = New System.Drawing.Point(171, 611)
        Me.lbl_SerialNumbersRead.Name = "lbl_SerialNumbersRead"
        Me.lbl_SerialNumbersRead.Size = New System.Drawing.Size(33, 13)
        Me.lbl_SerialNumbersRead.TabIndex = 788
        Me.lbl_SerialNumbersRead.Text = "Read"
        '
        'lbl_SerialNumbersRect
        '
        Me.lbl_SerialNumbersRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialNumbersRect.Location = New System.Drawing.Point(165, 564)
        Me.lbl_SerialNumbersRect.Name = "lbl_SerialNumbersRect"
        Me.lbl_SerialNumbersRect.Size = New System.Drawing.Size(586, 72)
        Me.lbl_SerialNumbersRect.TabIndex = 825
        '
        'lbl_CrowbarFiringSig
        '
        Me.lbl_CrowbarFiringSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CrowbarFiringSig.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CrowbarFiringSig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CrowbarFiringSig.Location = New System.Drawing.Point(774, 542)
        Me.lbl_CrowbarFiringSig.Name = "lbl_CrowbarFiringSig"
        Me.lbl_CrowbarFiringSig.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CrowbarFiringSig.TabIndex = 655
        Me.lbl_CrowbarFiringSig.Text = "- - -"
        Me.lbl_CrowbarFiringSig.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddTemperatureThresholdsToParameters
        '
        Me.chk_AddTemperatureThresholdsToParameters.Location = New System.Drawing.Point(24, 430)
        Me.chk_AddTemperatureThresholdsToParameters.Name = "chk_AddTemperatureThresholdsToParameters"
        Me.chk_AddTemperatureThresholdsToParameters.Size = New System.Drawing.Size(120, 50)
        Me.chk_AddTemperatureThresholdsToParameters.TabIndex = 654
        Me.chk_AddTemperatureThresholdsToParameters.Text = "Add Temperature Thresholds to parameters"
        Me.chk_AddTemperatureThresholdsToParameters.UseVisualStyleBackColor = True
        '
        'btn_ReadTemperatureThresholds
        '
        Me.btn_ReadTemperatureThresholds.Location = New System.Drawing.Point(24, 344)
        Me.btn_ReadTemperatureThresholds.Name = "btn_ReadTemperatureThresholds"
        Me.btn_ReadTemperatureThresholds.Size = New System.Drawing.Size(120, 36)
        Me.btn_ReadTemperatureThresholds.TabIndex = 652
        Me.btn_ReadTemperatureThresholds.Text = "Read Temperature Thresholds"
        Me.btn_ReadTemperatureThresholds.UseVisualStyleBackColor = True
        '
        'btn_WriteTemperatureThresholds
        '
        Me.btn_WriteTemperatureThresholds.Location = New System.Drawing.Point(24, 389)
        Me.btn_WriteTemperatureThresholds.Name = "btn_WriteTemperatureThresholds"
        Me.btn_WriteTemperatureThresholds.Size = New System.Drawing.Size(120, 36)
        Me.btn_WriteTemperatureThresholds.TabIndex = 652
        Me.btn_WriteTemperatureThresholds.Text = "Write Temperature Thresholds"
        Me.btn_WriteTemperatureThresholds.UseVisualStyleBackColor = True
        '
        'tbo_RegulatorTemperatureValueThreshold
        '
        Me.tbo_RegulatorTemperatureValueThreshold.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbo_RegulatorTemperatureValueThreshold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbo_RegulatorTemperatureValueThreshold.Location = New System.Drawing.Point(157, 181)
        Me.tbo_RegulatorTemperatureValueThreshold.Name = "tbo_RegulatorTemperatureValueThreshold"
        Me.tbo_RegulatorTemperatureValueThreshold.Size = New System.Drawing.Size(43, 20)
        Me.tbo_RegulatorTemperatureValueThreshold.TabIndex = 651
        Me.tbo_RegulatorTemperatureValueThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_FPGATemperatureValueThreshold
        '
        Me.tbo_FPGATemperatureValueThreshold.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbo_FPGATemperatureValueThreshold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbo_FPGATemperatureValueThreshold.Location = New System.Drawing.Point(639, 207)
        Me.tbo_FPGATemperatureValueThreshold.Name = "tbo_FPGATemperatureValueThreshold"
        Me.tbo_FPGATemperatureValueThreshold.Size = New System.Drawing.Size(43, 20)
        Me.tbo_FPGATemperatureValueThreshold.TabIndex = 651
        Me.tbo_FPGATemperatureValueThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_EnvironmentTemperatureValueThreshold
        '
        Me.tbo_EnvironmentTemperatureValueThreshold.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbo_EnvironmentTemperatureValueThreshold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbo_EnvironmentTemperatureValueThreshold.Location = New System.Drawing.Point(900, 278)
        Me.tbo_EnvironmentTemperatureValueThreshold.Name = "tbo_EnvironmentTemperatureValueThreshold"
        Me.tbo_EnvironmentTemperatureValueThreshold.Size = New System.Drawing.Size(43, 20)
        Me.tbo_EnvironmentTemperatureValueThreshold.TabIndex = 651
        Me.tbo_EnvironmentTemperatureValueThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(774, 346)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 239
        '
        'lbl_TempHeadline
        '
        Me.lbl_TempHeadline.AutoSize = True
        Me.lbl_TempHeadline.Location = New System.Drawing.Point(21, 319)
        Me.lbl_TempHeadline.Name = "lbl_TempHeadline"
        Me.lbl_TempHeadline.Size = New System.Drawing.Size(110, 13)
        Me.lbl_TempHeadline.TabIndex = 649
        Me.lbl_TempHeadline.Text = "Module Temperatures"
        '
        'lbl_MiscHeadline
        '
        Me.lbl_MiscHeadline.AutoSize = True
        Me.lbl_MiscHeadline.Location = New System.Drawing.Point(772, 316)
        Me.lbl_MiscHeadline.Name = "lbl_MiscHeadline"
        Me.lbl_MiscHeadline.Size = New System.Drawing.Size(29, 13)
        Me.lbl_MiscHeadline.TabIndex = 649
        Me.lbl_MiscHeadline.Text = "Misc"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Location = New System.Drawing.Point(843, 221)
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
        Me.Label83.Location = New System.Drawing.Point(779, 221)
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
        Me.Label82.Location = New System.Drawing.Point(819, 96)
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
        Me.Label81.Location = New System.Drawing.Point(756, 96)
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
        Me.Label80.Location = New System.Drawing.Point(696, 96)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(50, 15)
        Me.Label80.TabIndex = 294
        Me.Label80.Text = "CH 5"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_CopySerialNumbersAndModuleMDSToClipboard
        '
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Location = New System.Drawing.Point(774, 592)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Name = "btn_CopySerialNumbersAndModuleMDSToClipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Size = New System.Drawing.Size(150, 35)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.TabIndex = 293
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Text = "Copy serial numbers and module MDS to clipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.UseVisualStyleBackColor = True
        '
        'lbl_ModuleStatus
        '
        Me.lbl_ModuleStatus.Location = New System.Drawing.Point(776, 369)
        Me.lbl_ModuleStatus.Name = "lbl_ModuleStatus"
        Me.lbl_ModuleStatus.Size = New System.Drawing.Size(150, 13)
        Me.lbl_ModuleStatus.TabIndex = 240
        Me.lbl_ModuleStatus.Text = "--- Module status ---"
        Me.lbl_ModuleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.Location = New System.Drawing.Point(774, 330)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(150, 13)
        Me.lbl_ModuleName.TabIndex = 240
        Me.lbl_ModuleName.Text = "--- Module name ---"
        Me.lbl_ModuleName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(697, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 35)
        Me.Label9.TabIndex = 272
        Me.Label9.Text = "Temperature sensors"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_D
        '
        Me.lbl_ExtTempSensor_D.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_D.Location = New System.Drawing.Point(706, 250)
        Me.lbl_ExtTempSensor_D.Name = "lbl_ExtTempSensor_D"
        Me.lbl_ExtTempSensor_D.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_D.TabIndex = 260
        Me.lbl_ExtTempSensor_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_C
        '
        Me.lbl_ExtTempSensor_C.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_C.Location = New System.Drawing.Point(706, 229)
        Me.lbl_ExtTempSensor_C.Name = "lbl_ExtTempSensor_C"
        Me.lbl_ExtTempSensor_C.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_C.TabIndex = 260
        Me.lbl_ExtTempSensor_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_B
        '
        Me.lbl_ExtTempSensor_B.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_B.Location = New System.Drawing.Point(706, 208)
        Me.lbl_ExtTempSensor_B.Name = "lbl_ExtTempSensor_B"
        Me.lbl_ExtTempSensor_B.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_B.TabIndex = 260
        Me.lbl_ExtTempSensor_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_A
        '
        Me.lbl_ExtTempSensor_A.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_A.Location = New System.Drawing.Point(706, 187)
        Me.lbl_ExtTempSensor_A.Name = "lbl_ExtTempSensor_A"
        Me.lbl_ExtTempSensor_A.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_A.TabIndex = 260
        Me.lbl_ExtTempSensor_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(18, 507)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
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
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(775, 462)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_USIInHighspeed.TabIndex = 237
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(775, 447)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ModuleReady.TabIndex = 236
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSSActive
        '
        Me.lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSSActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSSActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSSActive.Location = New System.Drawing.Point(775, 515)
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_PSSActive.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PSSActive.TabIndex = 235
        Me.lbl_PSSActive.Text = "- - -"
        Me.lbl_PSSActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtControllerLock
        '
        Me.lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtControllerLock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtControllerLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(775, 500)
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_ExtControllerLock.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ExtControllerLock.TabIndex = 235
        Me.lbl_ExtControllerLock.Text = "- - -"
        Me.lbl_ExtControllerLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MainContactorClosed
        '
        Me.lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MainContactorClosed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MainContactorClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(775, 485)
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_MainContactorClosed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_MainContactorClosed.TabIndex = 234
        Me.lbl_MainContactorClosed.Text = "- - -"
        Me.lbl_MainContactorClosed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(775, 432)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ControllerEnable.TabIndex = 233
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(775, 417)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CheckSum.TabIndex = 232
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NoInterlock
        '
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(775, 402)
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(150, 15)
        Me.lbl_NoInterlock.TabIndex = 231
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PowerSupplyStatus
        '
        Me.lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PowerSupplyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PowerSupplyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(775, 387)
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PowerSupplyStatus.TabIndex = 230
        Me.lbl_PowerSupplyStatus.Text = "- - -"
        Me.lbl_PowerSupplyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(18, 570)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_EnvironmentTemperatureValue
        '
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(900, 259)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(43, 20)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 64
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RegulatorTemperatureValue
        '
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(157, 162)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(43, 20)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 63
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FPGATemperatureValue
        '
        Me.lbl_FPGATemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FPGATemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(639, 188)
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(43, 20)
        Me.lbl_FPGATemperatureValue.TabIndex = 62
        Me.lbl_FPGATemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(267, 141)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 49
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(267, 166)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(463, 141)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 50
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(358, 141)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 45
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(560, 140)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 44
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(358, 166)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 47
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(560, 165)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 46
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Location = New System.Drawing.Point(230, 145)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 15)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "+1,2V"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Location = New System.Drawing.Point(230, 170)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 15)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "+2,5V"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Location = New System.Drawing.Point(321, 145)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 15)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "+3,3V"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Location = New System.Drawing.Point(321, 171)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 15)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "+5,0V"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Location = New System.Drawing.Point(417, 146)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 15)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "+12,0V"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(519, 145)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 15)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "-12,0V"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Location = New System.Drawing.Point(516, 170)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 15)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "+2,75V"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(417, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(193, 18)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Analog power supplies"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(230, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 18)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Digital power supplies"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(18, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(891, 286)
        Me.PictureBox1.TabIndex = 2
        '
    End Sub

End Class
End Namespace
