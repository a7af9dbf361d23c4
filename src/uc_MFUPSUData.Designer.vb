Namespace Power_Config_Advanced
Partial Class uc_MFUPSUData
    Inherits System.Windows.Forms.UserControl

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbo_PSU_AID = New System.Windows.Forms.TextBox()
        Me.lbl_PSU_AID = New System.Windows.Forms.Label()
        Me.chk_CopyFactor = New System.Windows.Forms.CheckBox()
        Me.chk_PSUIsFieldControlled = New System.Windows.Forms.CheckBox()
        Me.tbo_ActualValueBFactor = New System.Windows.Forms.TextBox()
        Me.lbl_ActualValueBFactor = New System.Windows.Forms.Label()
        Me.lbl_ValuesForDCCTCalculation = New System.Windows.Forms.Label()
        Me.lbl_ActualValue_PhysicalQuantity_D = New System.Windows.Forms.Label()
        Me.lbl_ActualValue_PhysicalQuantity_C = New System.Windows.Forms.Label()
        Me.lbl_ActualValue_PhysicalQuantity_B = New System.Windows.Forms.Label()
        Me.lbl_ActualValue_PhysicalQuantity_A = New System.Windows.Forms.Label()
        Me.lbl_SetValue_PhysicalQuantity_D = New System.Windows.Forms.Label()
        Me.lbl_SetValue_PhysicalQuantity_C = New System.Windows.Forms.Label()
        Me.lbl_SetValue_PhysicalQuantity_B = New System.Windows.Forms.Label()
        Me.lbl_SetValue_PhysicalQuantity_A = New System.Windows.Forms.Label()
        Me.cbo_ActualValue_PhysicalQuantity_D = New System.Windows.Forms.ComboBox()
        Me.cbo_ActualValue_PhysicalQuantity_C = New System.Windows.Forms.ComboBox()
        Me.cbo_ActualValue_PhysicalQuantity_B = New System.Windows.Forms.ComboBox()
        Me.cbo_ActualValue_PhysicalQuantity_A = New System.Windows.Forms.ComboBox()
        Me.cbo_SetValue_PhysicalQuantity_D = New System.Windows.Forms.ComboBox()
        Me.cbo_SetValue_PhysicalQuantity_C = New System.Windows.Forms.ComboBox()
        Me.cbo_SetValue_PhysicalQuantity_B = New System.Windows.Forms.ComboBox()
        Me.lbl_PSUpolarity = New System.Windows.Forms.Label()
        Me.lbl_PSUData_PhysicalQuantities = New System.Windows.Forms.Label()
        Me.cbo_SetValue_PhysicalQuantity_A = New System.Windows.Forms.ComboBox()
        Me.cbo_PSUpolarity = New System.Windows.Forms.ComboBox()
        Me.lbl_ULoad10VValue = New System.Windows.Forms.Label()
        Me.lbl_ULoadMax = New System.Windows.Forms.Label()
        Me.lbl_ULoad10VValue_V = New System.Windows.Forms.Label()
        Me.lbl_ULoadMax_V = New System.Windows.Forms.Label()
        Me.tbo_ULoad10VValue = New System.Windows.Forms.TextBox()
        Me.tbo_ULoadMax = New System.Windows.Forms.TextBox()
        Me.tbo_UdOpenCircuit = New System.Windows.Forms.TextBox()
        Me.tbo_Ud10VValue = New System.Windows.Forms.TextBox()
        Me.tbo_IminNegative = New System.Windows.Forms.TextBox()
        Me.tbo_IminPositive = New System.Windows.Forms.TextBox()
        Me.tbo_DCCT10Volts = New System.Windows.Forms.TextBox()
        Me.tbo_H2OFlow = New System.Windows.Forms.TextBox()
        Me.tbo_IEarthBurden = New System.Windows.Forms.TextBox()
        Me.tbo_IPBurden = New System.Windows.Forms.TextBox()
        Me.tbo_TransducerRatio = New System.Windows.Forms.TextBox()
        Me.tbo_Ip10VValue = New System.Windows.Forms.TextBox()
        Me.tbo_LoadResistor = New System.Windows.Forms.TextBox()
        Me.tbo_LoadName = New System.Windows.Forms.TextBox()
        Me.tbo_LoadInductance = New System.Windows.Forms.TextBox()
        Me.tbo_AccuracyExponent = New System.Windows.Forms.TextBox()
        Me.tbo_AccuracyBase = New System.Windows.Forms.TextBox()
        Me.tbo_InominalNegative = New System.Windows.Forms.TextBox()
        Me.tbo_InominalPositive = New System.Windows.Forms.TextBox()
        Me.tbo_MaxRepetitionRate = New System.Windows.Forms.TextBox()
        Me.tbo_MaxFlattop = New System.Windows.Forms.TextBox()
        Me.tbo_ImaxNegative = New System.Windows.Forms.TextBox()
        Me.tbo_PSUManufacturerNumber = New System.Windows.Forms.TextBox()
        Me.tbo_PSUSerialNumber = New System.Windows.Forms.TextBox()
        Me.tbo_PSUDrawingNumber = New System.Windows.Forms.TextBox()
        Me.tbo_MaxRampDown = New System.Windows.Forms.TextBox()
        Me.tbo_PSUName = New System.Windows.Forms.TextBox()
        Me.tbo_MaxRampUp = New System.Windows.Forms.TextBox()
        Me.tbo_ImaxPositive = New System.Windows.Forms.TextBox()
        Me.lbl_UdOpenCircuit = New System.Windows.Forms.Label()
        Me.lbl_Ud10VValue = New System.Windows.Forms.Label()
        Me.lbl_UdOpenCircuit_V = New System.Windows.Forms.Label()
        Me.lbl_Ud10VValue_V = New System.Windows.Forms.Label()
        Me.lbl_IminNegative = New System.Windows.Forms.Label()
        Me.lbl_IminPositive = New System.Windows.Forms.Label()
        Me.lbl_IminNegative_A = New System.Windows.Forms.Label()
        Me.lbl_IminPositive_A = New System.Windows.Forms.Label()
        Me.lbl_MaxControllerDeviationValue = New System.Windows.Forms.Label()
        Me.lbl_ActualValueAFactorValue = New System.Windows.Forms.Label()
        Me.lbl_MaxControllerDeviation = New System.Windows.Forms.Label()
        Me.lbl_ActualValueAFactor = New System.Windows.Forms.Label()
        Me.lbl_DCCT10Volts = New System.Windows.Forms.Label()
        Me.lbl_H2OFlow = New System.Windows.Forms.Label()
        Me.lbl_IEarthBurden = New System.Windows.Forms.Label()
        Me.lbl_IPBurden = New System.Windows.Forms.Label()
        Me.lbl_TransducerRatio = New System.Windows.Forms.Label()
        Me.lbl_Ip10VValue = New System.Windows.Forms.Label()
        Me.lbl_LoadResistor = New System.Windows.Forms.Label()
        Me.lbl_LoadName = New System.Windows.Forms.Label()
        Me.lbl_LoadInductance = New System.Windows.Forms.Label()
        Me.lbl_MaxRepetitionRate_Hz = New System.Windows.Forms.Label()
        Me.lbl_MaxFlattop_ms = New System.Windows.Forms.Label()
        Me.lbl_MaxRampDown_ms = New System.Windows.Forms.Label()
        Me.lbl_MaxRampUp_ms = New System.Windows.Forms.Label()
        Me.lbl_LoadResistor_mOhm = New System.Windows.Forms.Label()
        Me.lbl_LoadInductance_mH = New System.Windows.Forms.Label()
        Me.lbl_Accuracy = New System.Windows.Forms.Label()
        Me.lbl_PSUData_UnitParameters = New System.Windows.Forms.Label()
        Me.lbl_PSUData_Timing = New System.Windows.Forms.Label()
        Me.lbl_PSUData_LoadData = New System.Windows.Forms.Label()
        Me.lbl_PSUData_Measurement = New System.Windows.Forms.Label()
        Me.lbl_InominalNegative = New System.Windows.Forms.Label()
        Me.lbl_DCCT10Volts_A = New System.Windows.Forms.Label()
        Me.lbl_InominalPositive = New System.Windows.Forms.Label()
        Me.lbl_H2OFlow_LperMin = New System.Windows.Forms.Label()
        Me.lbl_IEarthBurden_Ohm = New System.Windows.Forms.Label()
        Me.lbl_ImaxPositive_A = New System.Windows.Forms.Label()
        Me.lbl_IPBurden_Ohm = New System.Windows.Forms.Label()
        Me.lbl_Ip10VValue_A = New System.Windows.Forms.Label()
        Me.lbl_InominalNegative_A = New System.Windows.Forms.Label()
        Me.lbl_InominalPositive_A = New System.Windows.Forms.Label()
        Me.lbl_ImaxNegative = New System.Windows.Forms.Label()
        Me.lbl_MaxRepetitionRate = New System.Windows.Forms.Label()
        Me.lbl_MaxFlattop = New System.Windows.Forms.Label()
        Me.lbl_MaxRampDown = New System.Windows.Forms.Label()
        Me.lbl_ManufacturerNumber = New System.Windows.Forms.Label()
        Me.lbl_PSUSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_PSUDrawingNumber = New System.Windows.Forms.Label()
        Me.lbl_PSUName = New System.Windows.Forms.Label()
        Me.lbl_MaxRampUp = New System.Windows.Forms.Label()
        Me.lbl_PSUIsFieldControlled = New System.Windows.Forms.Label()
        Me.lbl_ImaxPositive = New System.Windows.Forms.Label()
        Me.lbl_ImaxNegative_A = New System.Windows.Forms.Label()
        Me.cbo_AccuracyCalculation = New System.Windows.Forms.ComboBox()
        Me.lbl_AccuracyBasex10 = New System.Windows.Forms.Label()
        Me.lbl_line1b = New System.Windows.Forms.Label()
        Me.lbl_line1c = New System.Windows.Forms.Label()
        Me.lbl_line1a = New System.Windows.Forms.Label()
        Me.lbl_line1d = New System.Windows.Forms.Label()
        Me.lbl_line2b = New System.Windows.Forms.Label()
        Me.lbl_line2c = New System.Windows.Forms.Label()
        Me.lbl_line2a = New System.Windows.Forms.Label()
        Me.lbl_line2d = New System.Windows.Forms.Label()
        Me.lbl_line3b = New System.Windows.Forms.Label()
        Me.lbl_line3c = New System.Windows.Forms.Label()
        Me.lbl_line3d = New System.Windows.Forms.Label()
        Me.lbl_line3a = New System.Windows.Forms.Label()
        Me.lbl_line4a = New System.Windows.Forms.Label()
        Me.lbl_line4b = New System.Windows.Forms.Label()
        Me.lbl_line4c = New System.Windows.Forms.Label()
        Me.lbl_line4d = New System.Windows.Forms.Label()
        Me.lbl_line5a = New System.Windows.Forms.Label()
        Me.lbl_line5b = New System.Windows.Forms.Label()
        Me.lbl_line5c = New System.Windows.Forms.Label()
        Me.lbl_line5d = New System.Windows.Forms.Label()
        Me.lbl_line6a = New System.Windows.Forms.Label()
        Me.lbl_line6c = New System.Windows.Forms.Label()
        Me.lbl_line6d = New System.Windows.Forms.Label()
        Me.lbl_line6b = New System.Windows.Forms.Label()
        Me.lbl_AllOtherInformationIsPurelyInformal = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tbo_PSU_AID
        '
        Me.tbo_PSU_AID.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_PSU_AID.Location = New System.Drawing.Point(111, 129)
        Me.tbo_PSU_AID.Name = "tbo_PSU_AID"
        Me.tbo_PSU_AID.Size = New System.Drawing.Size(120, 20)
        Me.tbo_PSU_AID.TabIndex = 4
        Me.tbo_PSU_AID.Text = "---"
        Me.tbo_PSU_AID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_PSU_AID
        '
        Me.lbl_PSU_AID.AutoSize = True
        Me.lbl_PSU_AID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSU_AID.Location = New System.Drawing.Point(18, 132)
        Me.lbl_PSU_AID.Name = "lbl_PSU_AID"
        Me.lbl_PSU_AID.Size = New System.Drawing.Size(25, 13)
        Me.lbl_PSU_AID.TabIndex = 309
        Me.lbl_PSU_AID.Text = "AID"
        '
        'chk_CopyFactor
        '
        Me.chk_CopyFactor.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_CopyFactor.Location = New System.Drawing.Point(771, 285)
        Me.chk_CopyFactor.Name = "chk_CopyFactor"
        Me.chk_CopyFactor.Size = New System.Drawing.Size(175, 23)
        Me.chk_CopyFactor.TabIndex = 39
        Me.chk_CopyFactor.Text = "Copy factor"
        Me.chk_CopyFactor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_CopyFactor.UseVisualStyleBackColor = True
        '
        'chk_PSUIsFieldControlled
        '
        Me.chk_PSUIsFieldControlled.AutoSize = True
        Me.chk_PSUIsFieldControlled.Location = New System.Drawing.Point(426, 381)
        Me.chk_PSUIsFieldControlled.Name = "chk_PSUIsFieldControlled"
        Me.chk_PSUIsFieldControlled.Size = New System.Drawing.Size(15, 14)
        Me.chk_PSUIsFieldControlled.TabIndex = 220
        Me.chk_PSUIsFieldControlled.UseVisualStyleBackColor = True
        '
        'tbo_ActualValueBFactor
        '
        Me.tbo_ActualValueBFactor.Location = New System.Drawing.Point(876, 259)
        Me.tbo_ActualValueBFactor.Name = "tbo_ActualValueBFactor"
        Me.tbo_ActualValueBFactor.Size = New System.Drawing.Size(70, 20)
        Me.tbo_ActualValueBFactor.TabIndex = 38
        Me.tbo_ActualValueBFactor.Text = "1,0000000"
        Me.tbo_ActualValueBFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ActualValueBFactor
        '
        Me.lbl_ActualValueBFactor.AutoSize = True
        Me.lbl_ActualValueBFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValueBFactor.Location = New System.Drawing.Point(768, 262)
        Me.lbl_ActualValueBFactor.Name = "lbl_ActualValueBFactor"
        Me.lbl_ActualValueBFactor.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ActualValueBFactor.TabIndex = 307
        Me.lbl_ActualValueBFactor.Text = "Act value B factor"
        '
        'lbl_ValuesForDCCTCalculation
        '
        Me.lbl_ValuesForDCCTCalculation.AutoSize = True
        Me.lbl_ValuesForDCCTCalculation.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_ValuesForDCCTCalculation.Location = New System.Drawing.Point(761, 465)
        Me.lbl_ValuesForDCCTCalculation.Name = "lbl_ValuesForDCCTCalculation"
        Me.lbl_ValuesForDCCTCalculation.Size = New System.Drawing.Size(150, 13)
        Me.lbl_ValuesForDCCTCalculation.TabIndex = 306
        Me.lbl_ValuesForDCCTCalculation.Text = "* Values for DCCT calculation."
        '
        'lbl_ActualValue_PhysicalQuantity_D
        '
        Me.lbl_ActualValue_PhysicalQuantity_D.AutoSize = True
        Me.lbl_ActualValue_PhysicalQuantity_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValue_PhysicalQuantity_D.Location = New System.Drawing.Point(18, 411)
        Me.lbl_ActualValue_PhysicalQuantity_D.Name = "lbl_ActualValue_PhysicalQuantity_D"
        Me.lbl_ActualValue_PhysicalQuantity_D.Size = New System.Drawing.Size(77, 13)
        Me.lbl_ActualValue_PhysicalQuantity_D.TabIndex = 302
        Me.lbl_ActualValue_PhysicalQuantity_D.Text = "Actual value D"
        '
        'lbl_ActualValue_PhysicalQuantity_C
        '
        Me.lbl_ActualValue_PhysicalQuantity_C.AutoSize = True
        Me.lbl_ActualValue_PhysicalQuantity_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValue_PhysicalQuantity_C.Location = New System.Drawing.Point(18, 384)
        Me.lbl_ActualValue_PhysicalQuantity_C.Name = "lbl_ActualValue_PhysicalQuantity_C"
        Me.lbl_ActualValue_PhysicalQuantity_C.Size = New System.Drawing.Size(76, 13)
        Me.lbl_ActualValue_PhysicalQuantity_C.TabIndex = 301
        Me.lbl_ActualValue_PhysicalQuantity_C.Text = "Actual value C"
        '
        'lbl_ActualValue_PhysicalQuantity_B
        '
        Me.lbl_ActualValue_PhysicalQuantity_B.AutoSize = True
        Me.lbl_ActualValue_PhysicalQuantity_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValue_PhysicalQuantity_B.Location = New System.Drawing.Point(18, 357)
        Me.lbl_ActualValue_PhysicalQuantity_B.Name = "lbl_ActualValue_PhysicalQuantity_B"
        Me.lbl_ActualValue_PhysicalQuantity_B.Size = New System.Drawing.Size(76, 13)
        Me.lbl_ActualValue_PhysicalQuantity_B.TabIndex = 303
        Me.lbl_ActualValue_PhysicalQuantity_B.Text = "Actual value B"
        '
        'lbl_ActualValue_PhysicalQuantity_A
        '
        Me.lbl_ActualValue_PhysicalQuantity_A.AutoSize = True
        Me.lbl_ActualValue_PhysicalQuantity_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValue_PhysicalQuantity_A.Location = New System.Drawing.Point(18, 330)
        Me.lbl_ActualValue_PhysicalQuantity_A.Name = "lbl_ActualValue_PhysicalQuantity_A"
        Me.lbl_ActualValue_PhysicalQuantity_A.Size = New System.Drawing.Size(76, 13)
        Me.lbl_ActualValue_PhysicalQuantity_A.TabIndex = 305
        Me.lbl_ActualValue_PhysicalQuantity_A.Text = "Actual value A"
        '
        'lbl_SetValue_PhysicalQuantity_D
        '
        Me.lbl_SetValue_PhysicalQuantity_D.AutoSize = True
        Me.lbl_SetValue_PhysicalQuantity_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValue_PhysicalQuantity_D.Location = New System.Drawing.Point(18, 303)
        Me.lbl_SetValue_PhysicalQuantity_D.Name = "lbl_SetValue_PhysicalQuantity_D"
        Me.lbl_SetValue_PhysicalQuantity_D.Size = New System.Drawing.Size(63, 13)
        Me.lbl_SetValue_PhysicalQuantity_D.TabIndex = 304
        Me.lbl_SetValue_PhysicalQuantity_D.Text = "Set value D"
        '
        'lbl_SetValue_PhysicalQuantity_C
        '
        Me.lbl_SetValue_PhysicalQuantity_C.AutoSize = True
        Me.lbl_SetValue_PhysicalQuantity_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValue_PhysicalQuantity_C.Location = New System.Drawing.Point(18, 276)
        Me.lbl_SetValue_PhysicalQuantity_C.Name = "lbl_SetValue_PhysicalQuantity_C"
        Me.lbl_SetValue_PhysicalQuantity_C.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValue_PhysicalQuantity_C.TabIndex = 298
        Me.lbl_SetValue_PhysicalQuantity_C.Text = "Set value C"
        '
        'lbl_SetValue_PhysicalQuantity_B
        '
        Me.lbl_SetValue_PhysicalQuantity_B.AutoSize = True
        Me.lbl_SetValue_PhysicalQuantity_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValue_PhysicalQuantity_B.Location = New System.Drawing.Point(18, 249)
        Me.lbl_SetValue_PhysicalQuantity_B.Name = "lbl_SetValue_PhysicalQuantity_B"
        Me.lbl_SetValue_PhysicalQuantity_B.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValue_PhysicalQuantity_B.TabIndex = 299
        Me.lbl_SetValue_PhysicalQuantity_B.Text = "Set value B"
        '
        'lbl_SetValue_PhysicalQuantity_A
        '
        Me.lbl_SetValue_PhysicalQuantity_A.AutoSize = True
        Me.lbl_SetValue_PhysicalQuantity_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValue_PhysicalQuantity_A.Location = New System.Drawing.Point(18, 222)
        Me.lbl_SetValue_PhysicalQuantity_A.Name = "lbl_SetValue_PhysicalQuantity_A"
        Me.lbl_SetValue_PhysicalQuantity_A.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValue_PhysicalQuantity_A.TabIndex = 300
        Me.lbl_SetValue_PhysicalQuantity_A.Text = "Set value A"
        '
        'cbo_ActualValue_PhysicalQuantity_D
        '
        Me.cbo_ActualValue_PhysicalQuantity_D.FormattingEnabled = True
        Me.cbo_ActualValue_PhysicalQuantity_D.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_ActualValue_PhysicalQuantity_D.Location = New System.Drawing.Point(111, 408)
        Me.cbo_ActualValue_PhysicalQuantity_D.Name = "cbo_ActualValue_PhysicalQuantity_D"
        Me.cbo_ActualValue_PhysicalQuantity_D.Size = New System.Drawing.Size(120, 21)
        Me.cbo_ActualValue_PhysicalQuantity_D.TabIndex = 13
        Me.cbo_ActualValue_PhysicalQuantity_D.Text = "Current in A"
        '
        'cbo_ActualValue_PhysicalQuantity_C
        '
        Me.cbo_ActualValue_PhysicalQuantity_C.FormattingEnabled = True
        Me.cbo_ActualValue_PhysicalQuantity_C.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_ActualValue_PhysicalQuantity_C.Location = New System.Drawing.Point(111, 381)
        Me.cbo_ActualValue_PhysicalQuantity_C.Name = "cbo_ActualValue_PhysicalQuantity_C"
        Me.cbo_ActualValue_PhysicalQuantity_C.Size = New System.Drawing.Size(120, 21)
        Me.cbo_ActualValue_PhysicalQuantity_C.TabIndex = 12
        Me.cbo_ActualValue_PhysicalQuantity_C.Text = "Current in A"
        '
        'cbo_ActualValue_PhysicalQuantity_B
        '
        Me.cbo_ActualValue_PhysicalQuantity_B.FormattingEnabled = True
        Me.cbo_ActualValue_PhysicalQuantity_B.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_ActualValue_PhysicalQuantity_B.Location = New System.Drawing.Point(111, 354)
        Me.cbo_ActualValue_PhysicalQuantity_B.Name = "cbo_ActualValue_PhysicalQuantity_B"
        Me.cbo_ActualValue_PhysicalQuantity_B.Size = New System.Drawing.Size(120, 21)
        Me.cbo_ActualValue_PhysicalQuantity_B.TabIndex = 11
        Me.cbo_ActualValue_PhysicalQuantity_B.Text = "Current in A"
        '
        'cbo_ActualValue_PhysicalQuantity_A
        '
        Me.cbo_ActualValue_PhysicalQuantity_A.FormattingEnabled = True
        Me.cbo_ActualValue_PhysicalQuantity_A.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_ActualValue_PhysicalQuantity_A.Location = New System.Drawing.Point(111, 327)
        Me.cbo_ActualValue_PhysicalQuantity_A.Name = "cbo_ActualValue_PhysicalQuantity_A"
        Me.cbo_ActualValue_PhysicalQuantity_A.Size = New System.Drawing.Size(120, 21)
        Me.cbo_ActualValue_PhysicalQuantity_A.TabIndex = 10
        Me.cbo_ActualValue_PhysicalQuantity_A.Text = "Current in A"
        '
        'cbo_SetValue_PhysicalQuantity_D
        '
        Me.cbo_SetValue_PhysicalQuantity_D.FormattingEnabled = True
        Me.cbo_SetValue_PhysicalQuantity_D.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_SetValue_PhysicalQuantity_D.Location = New System.Drawing.Point(111, 300)
        Me.cbo_SetValue_PhysicalQuantity_D.Name = "cbo_SetValue_PhysicalQuantity_D"
        Me.cbo_SetValue_PhysicalQuantity_D.Size = New System.Drawing.Size(120, 21)
        Me.cbo_SetValue_PhysicalQuantity_D.TabIndex = 9
        Me.cbo_SetValue_PhysicalQuantity_D.Text = "Current in A"
        '
        'cbo_SetValue_PhysicalQuantity_C
        '
        Me.cbo_SetValue_PhysicalQuantity_C.FormattingEnabled = True
        Me.cbo_SetValue_PhysicalQuantity_C.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_SetValue_PhysicalQuantity_C.Location = New System.Drawing.Point(111, 273)
        Me.cbo_SetValue_PhysicalQuantity_C.Name = "cbo_SetValue_PhysicalQuantity_C"
        Me.cbo_SetValue_PhysicalQuantity_C.Size = New System.Drawing.Size(120, 21)
        Me.cbo_SetValue_PhysicalQuantity_C.TabIndex = 8
        Me.cbo_SetValue_PhysicalQuantity_C.Text = "Current in A"
        '
        'cbo_SetValue_PhysicalQuantity_B
        '
        Me.cbo_SetValue_PhysicalQuantity_B.FormattingEnabled = True
        Me.cbo_SetValue_PhysicalQuantity_B.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_SetValue_PhysicalQuantity_B.Location = New System.Drawing.Point(111, 246)
        Me.cbo_SetValue_PhysicalQuantity_B.Name = "cbo_SetValue_PhysicalQuantity_B"
        Me.cbo_SetValue_PhysicalQuantity_B.Size = New System.Drawing.Size(120, 21)
        Me.cbo_SetValue_PhysicalQuantity_B.TabIndex = 7
        Me.cbo_SetValue_PhysicalQuantity_B.Text = "Current in A"
        '
        'lbl_PSUpolarity
        '
        Me.lbl_PSUpolarity.AutoSize = True
        Me.lbl_PSUpolarity.Location = New System.Drawing.Point(18, 158)
        Me.lbl_PSUpolarity.Name = "lbl_PSUpolarity"
        Me.lbl_PSUpolarity.Size = New System.Drawing.Size(66, 13)
        Me.lbl_PSUpolarity.TabIndex = 297
        Me.lbl_PSUpolarity.Text = "MFU polarity"
        '
        'lbl_PSUData_PhysicalQuantities
        '
        Me.lbl_PSUData_PhysicalQuantities.AutoSize = True
        Me.lbl_PSUData_PhysicalQuantities.Location = New System.Drawing.Point(108, 198)
        Me.lbl_PSUData_PhysicalQuantities.Name = "lbl_PSUData_PhysicalQuantities"
        Me.lbl_PSUData_PhysicalQuantities.Size = New System.Drawing.Size(119, 13)
        Me.lbl_PSUData_PhysicalQuantities.TabIndex = 296
        Me.lbl_PSUData_PhysicalQuantities.Text = "MFU physical quantities"
        '
        'cbo_SetValue_PhysicalQuantity_A
        '
        Me.cbo_SetValue_PhysicalQuantity_A.FormattingEnabled = True
        Me.cbo_SetValue_PhysicalQuantity_A.Items.AddRange(New Object() {"Current in A", "Voltage in V", "Temperature in °C", "Magnetfield in T", "Magnetfield in G"})
        Me.cbo_SetValue_PhysicalQuantity_A.Location = New System.Drawing.Point(111, 219)
        Me.cbo_SetValue_PhysicalQuantity_A.Name = "cbo_SetValue_PhysicalQuantity_A"
        Me.cbo_SetValue_PhysicalQuantity_A.Size = New System.Drawing.Size(120, 21)
        Me.cbo_SetValue_PhysicalQuantity_A.TabIndex = 6
        Me.cbo_SetValue_PhysicalQuantity_A.Text = "Current in A"
        '
        'cbo_PSUpolarity
        '
        Me.cbo_PSUpolarity.FormattingEnabled = True
        Me.cbo_PSUpolarity.Items.AddRange(New Object() {"Unipolar", "Bipolar"})
        Me.cbo_PSUpolarity.Location = New System.Drawing.Point(111, 155)
        Me.cbo_PSUpolarity.Name = "cbo_PSUpolarity"
        Me.cbo_PSUpolarity.Size = New System.Drawing.Size(120, 21)
        Me.cbo_PSUpolarity.TabIndex = 5
        Me.cbo_PSUpolarity.Text = "Unipolar"
        '
        'lbl_ULoad10VValue
        '
        Me.lbl_ULoad10VValue.AutoSize = True
        Me.lbl_ULoad10VValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ULoad10VValue.Location = New System.Drawing.Point(271, 288)
        Me.lbl_ULoad10VValue.Name = "lbl_ULoad10VValue"
        Me.lbl_ULoad10VValue.Size = New System.Drawing.Size(86, 13)
        Me.lbl_ULoad10VValue.TabIndex = 295
        Me.lbl_ULoad10VValue.Text = "Uload 10V value"
        '
        'lbl_ULoadMax
        '
        Me.lbl_ULoadMax.AutoSize = True
        Me.lbl_ULoadMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ULoadMax.Location = New System.Drawing.Point(271, 262)
        Me.lbl_ULoadMax.Name = "lbl_ULoadMax"
        Me.lbl_ULoadMax.Size = New System.Drawing.Size(64, 13)
        Me.lbl_ULoadMax.TabIndex = 294
        Me.lbl_ULoadMax.Text = "ULoad max."
        '
        'lbl_ULoad10VValue_V
        '
        Me.lbl_ULoad10VValue_V.AutoSize = True
        Me.lbl_ULoad10VValue_V.Location = New System.Drawing.Point(440, 288)
        Me.lbl_ULoad10VValue_V.Name = "lbl_ULoad10VValue_V"
        Me.lbl_ULoad10VValue_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ULoad10VValue_V.TabIndex = 293
        Me.lbl_ULoad10VValue_V.Text = "V"
        '
        'lbl_ULoadMax_V
        '
        Me.lbl_ULoadMax_V.AutoSize = True
        Me.lbl_ULoadMax_V.Location = New System.Drawing.Point(440, 262)
        Me.lbl_ULoadMax_V.Name = "lbl_ULoadMax_V"
        Me.lbl_ULoadMax_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ULoadMax_V.TabIndex = 292
        Me.lbl_ULoadMax_V.Text = "V"
        '
        'tbo_ULoad10VValue
        '
        Me.tbo_ULoad10VValue.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_ULoad10VValue.Location = New System.Drawing.Point(363, 285)
        Me.tbo_ULoad10VValue.Name = "tbo_ULoad10VValue"
        Me.tbo_ULoad10VValue.Size = New System.Drawing.Size(70, 20)
        Me.tbo_ULoad10VValue.TabIndex = 24
        Me.tbo_ULoad10VValue.Text = "10"
        Me.tbo_ULoad10VValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ULoadMax
        '
        Me.tbo_ULoadMax.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_ULoadMax.Location = New System.Drawing.Point(363, 259)
        Me.tbo_ULoadMax.Name = "tbo_ULoadMax"
        Me.tbo_ULoadMax.Size = New System.Drawing.Size(70, 20)
        Me.tbo_ULoadMax.TabIndex = 23
        Me.tbo_ULoadMax.Text = "10"
        Me.tbo_ULoadMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_UdOpenCircuit
        '
        Me.tbo_UdOpenCircuit.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_UdOpenCircuit.Location = New System.Drawing.Point(876, 155)
        Me.tbo_UdOpenCircuit.Name = "tbo_UdOpenCircuit"
        Me.tbo_UdOpenCircuit.Size = New System.Drawing.Size(70, 20)
        Me.tbo_UdOpenCircuit.TabIndex = 35
        Me.tbo_UdOpenCircuit.Text = "20"
        Me.tbo_UdOpenCircuit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Ud10VValue
        '
        Me.tbo_Ud10VValue.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_Ud10VValue.Location = New System.Drawing.Point(876, 129)
        Me.tbo_Ud10VValue.Name = "tbo_Ud10VValue"
        Me.tbo_Ud10VValue.Size = New System.Drawing.Size(70, 20)
        Me.tbo_Ud10VValue.TabIndex = 34
        Me.tbo_Ud10VValue.Text = "10"
        Me.tbo_Ud10VValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_IminNegative
        '
        Me.tbo_IminNegative.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_IminNegative.Location = New System.Drawing.Point(363, 233)
        Me.tbo_IminNegative.Name = "tbo_IminNegative"
        Me.tbo_IminNegative.Size = New System.Drawing.Size(70, 20)
        Me.tbo_IminNegative.TabIndex = 22
        Me.tbo_IminNegative.Text = "-10"
        Me.tbo_IminNegative.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_IminPositive
        '
        Me.tbo_IminPositive.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_IminPositive.Location = New System.Drawing.Point(363, 207)
        Me.tbo_IminPositive.Name = "tbo_IminPositive"
        Me.tbo_IminPositive.Size = New System.Drawing.Size(70, 20)
        Me.tbo_IminPositive.TabIndex = 21
        Me.tbo_IminPositive.Text = "10"
        Me.tbo_IminPositive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DCCT10Volts
        '
        Me.tbo_DCCT10Volts.Location = New System.Drawing.Point(876, 207)
        Me.tbo_DCCT10Volts.Name = "tbo_DCCT10Volts"
        Me.tbo_DCCT10Volts.Size = New System.Drawing.Size(70, 20)
        Me.tbo_DCCT10Volts.TabIndex = 37
        Me.tbo_DCCT10Volts.Text = "10"
        Me.tbo_DCCT10Volts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_H2OFlow
        '
        Me.tbo_H2OFlow.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_H2OFlow.Location = New System.Drawing.Point(876, 181)
        Me.tbo_H2OFlow.Name = "tbo_H2OFlow"
        Me.tbo_H2OFlow.Size = New System.Drawing.Size(70, 20)
        Me.tbo_H2OFlow.TabIndex = 36
        Me.tbo_H2OFlow.Text = "1"
        Me.tbo_H2OFlow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_IEarthBurden
        '
        Me.tbo_IEarthBurden.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_IEarthBurden.Location = New System.Drawing.Point(876, 103)
        Me.tbo_IEarthBurden.Name = "tbo_IEarthBurden"
        Me.tbo_IEarthBurden.Size = New System.Drawing.Size(70, 20)
        Me.tbo_IEarthBurden.TabIndex = 33
        Me.tbo_IEarthBurden.Text = "100"
        Me.tbo_IEarthBurden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_IPBurden
        '
        Me.tbo_IPBurden.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_IPBurden.Location = New System.Drawing.Point(876, 77)
        Me.tbo_IPBurden.Name = "tbo_IPBurden"
        Me.tbo_IPBurden.Size = New System.Drawing.Size(70, 20)
        Me.tbo_IPBurden.TabIndex = 32
        Me.tbo_IPBurden.Text = "100"
        Me.tbo_IPBurden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_TransducerRatio
        '
        Me.tbo_TransducerRatio.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_TransducerRatio.Location = New System.Drawing.Point(876, 51)
        Me.tbo_TransducerRatio.Name = "tbo_TransducerRatio"
        Me.tbo_TransducerRatio.Size = New System.Drawing.Size(70, 20)
        Me.tbo_TransducerRatio.TabIndex = 31
        Me.tbo_TransducerRatio.Text = "1"
        Me.tbo_TransducerRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Ip10VValue
        '
        Me.tbo_Ip10VValue.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_Ip10VValue.Location = New System.Drawing.Point(876, 25)
        Me.tbo_Ip10VValue.Name = "tbo_Ip10VValue"
        Me.tbo_Ip10VValue.Size = New System.Drawing.Size(70, 20)
        Me.tbo_Ip10VValue.TabIndex = 30
        Me.tbo_Ip10VValue.Text = "10"
        Me.tbo_Ip10VValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_LoadResistor
        '
        Me.tbo_LoadResistor.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_LoadResistor.Location = New System.Drawing.Point(363, 77)
        Me.tbo_LoadResistor.Name = "tbo_LoadResistor"
        Me.tbo_LoadResistor.Size = New System.Drawing.Size(70, 20)
        Me.tbo_LoadResistor.TabIndex = 16
        Me.tbo_LoadResistor.Text = "1000"
        Me.tbo_LoadResistor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_LoadName
        '
        Me.tbo_LoadName.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_LoadName.Location = New System.Drawing.Point(363, 25)
        Me.tbo_LoadName.Name = "tbo_LoadName"
        Me.tbo_LoadName.Size = New System.Drawing.Size(120, 20)
        Me.tbo_LoadName.TabIndex = 14
        Me.tbo_LoadName.Text = "---"
        Me.tbo_LoadName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_LoadInductance
        '
        Me.tbo_LoadInductance.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_LoadInductance.Location = New System.Drawing.Point(363, 51)
        Me.tbo_LoadInductance.Name = "tbo_LoadInductance"
        Me.tbo_LoadInductance.Size = New System.Drawing.Size(70, 20)
        Me.tbo_LoadInductance.TabIndex = 15
        Me.tbo_LoadInductance.Text = "1000"
        Me.tbo_LoadInductance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_AccuracyExponent
        '
        Me.tbo_AccuracyExponent.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_AccuracyExponent.Location = New System.Drawing.Point(929, 346)
        Me.tbo_AccuracyExponent.Name = "tbo_AccuracyExponent"
        Me.tbo_AccuracyExponent.Size = New System.Drawing.Size(16, 20)
        Me.tbo_AccuracyExponent.TabIndex = 41
        Me.tbo_AccuracyExponent.Text = "-3"
        '
        'tbo_AccuracyBase
        '
        Me.tbo_AccuracyBase.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_AccuracyBase.Location = New System.Drawing.Point(876, 353)
        Me.tbo_AccuracyBase.Name = "tbo_AccuracyBase"
        Me.tbo_AccuracyBase.Size = New System.Drawing.Size(27, 20)
        Me.tbo_AccuracyBase.TabIndex = 40
        Me.tbo_AccuracyBase.Text = "1"
        '
        'tbo_InominalNegative
        '
        Me.tbo_InominalNegative.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_InominalNegative.Location = New System.Drawing.Point(363, 181)
        Me.tbo_InominalNegative.Name = "tbo_InominalNegative"
        Me.tbo_InominalNegative.Size = New System.Drawing.Size(70, 20)
        Me.tbo_InominalNegative.TabIndex = 20
        Me.tbo_InominalNegative.Text = "-10"
        Me.tbo_InominalNegative.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_InominalPositive
        '
        Me.tbo_InominalPositive.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_InominalPositive.Location = New System.Drawing.Point(363, 155)
        Me.tbo_InominalPositive.Name = "tbo_InominalPositive"
        Me.tbo_InominalPositive.Size = New System.Drawing.Size(70, 20)
        Me.tbo_InominalPositive.TabIndex = 19
        Me.tbo_InominalPositive.Text = "10"
        Me.tbo_InominalPositive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_MaxRepetitionRate
        '
        Me.tbo_MaxRepetitionRate.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_MaxRepetitionRate.Location = New System.Drawing.Point(629, 103)
        Me.tbo_MaxRepetitionRate.Name = "tbo_MaxRepetitionRate"
        Me.tbo_MaxRepetitionRate.Size = New System.Drawing.Size(70, 20)
        Me.tbo_MaxRepetitionRate.TabIndex = 29
        Me.tbo_MaxRepetitionRate.Text = "1"
        Me.tbo_MaxRepetitionRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_MaxFlattop
        '
        Me.tbo_MaxFlattop.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_MaxFlattop.Location = New System.Drawing.Point(629, 77)
        Me.tbo_MaxFlattop.Name = "tbo_MaxFlattop"
        Me.tbo_MaxFlattop.Size = New System.Drawing.Size(70, 20)
        Me.tbo_MaxFlattop.TabIndex = 28
        Me.tbo_MaxFlattop.Text = "1000"
        Me.tbo_MaxFlattop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ImaxNegative
        '
        Me.tbo_ImaxNegative.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_ImaxNegative.Location = New System.Drawing.Point(363, 129)
        Me.tbo_ImaxNegative.Name = "tbo_ImaxNegative"
        Me.tbo_ImaxNegative.Size = New System.Drawing.Size(70, 20)
        Me.tbo_ImaxNegative.TabIndex = 18
        Me.tbo_ImaxNegative.Text = "-10"
        Me.tbo_ImaxNegative.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_PSUManufacturerNumber
        '
        Me.tbo_PSUManufacturerNumber.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_PSUManufacturerNumber.Location = New System.Drawing.Point(111, 51)
        Me.tbo_PSUManufacturerNumber.Name = "tbo_PSUManufacturerNumber"
        Me.tbo_PSUManufacturerNumber.Size = New System.Drawing.Size(120, 20)
        Me.tbo_PSUManufacturerNumber.TabIndex = 1
        Me.tbo_PSUManufacturerNumber.Text = "---"
        Me.tbo_PSUManufacturerNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_PSUSerialNumber
        '
        Me.tbo_PSUSerialNumber.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_PSUSerialNumber.Location = New System.Drawing.Point(111, 103)
        Me.tbo_PSUSerialNumber.Name = "tbo_PSUSerialNumber"
        Me.tbo_PSUSerialNumber.Size = New System.Drawing.Size(120, 20)
        Me.tbo_PSUSerialNumber.TabIndex = 3
        Me.tbo_PSUSerialNumber.Text = "---"
        Me.tbo_PSUSerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_PSUDrawingNumber
        '
        Me.tbo_PSUDrawingNumber.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_PSUDrawingNumber.Location = New System.Drawing.Point(111, 77)
        Me.tbo_PSUDrawingNumber.Name = "tbo_PSUDrawingNumber"
        Me.tbo_PSUDrawingNumber.Size = New System.Drawing.Size(120, 20)
        Me.tbo_PSUDrawingNumber.TabIndex = 2
        Me.tbo_PSUDrawingNumber.Text = "---"
        Me.tbo_PSUDrawingNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_MaxRampDown
        '
        Me.tbo_MaxRampDown.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_MaxRampDown.Location = New System.Drawing.Point(629, 51)
        Me.tbo_MaxRampDown.Name = "tbo_MaxRampDown"
        Me.tbo_MaxRampDown.Size = New System.Drawing.Size(70, 20)
        Me.tbo_MaxRampDown.TabIndex = 27
        Me.tbo_MaxRampDown.Text = "1000"
        Me.tbo_MaxRampDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_PSUName
        '
        Me.tbo_PSUName.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_PSUName.Location = New System.Drawing.Point(111, 25)
        Me.tbo_PSUName.Name = "tbo_PSUName"
        Me.tbo_PSUName.Size = New System.Drawing.Size(120, 20)
        Me.tbo_PSUName.TabIndex = 0
        Me.tbo_PSUName.Text = "---"
        Me.tbo_PSUName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_MaxRampUp
        '
        Me.tbo_MaxRampUp.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_MaxRampUp.Location = New System.Drawing.Point(629, 25)
        Me.tbo_MaxRampUp.Name = "tbo_MaxRampUp"
        Me.tbo_MaxRampUp.Size = New System.Drawing.Size(70, 20)
        Me.tbo_MaxRampUp.TabIndex = 26
        Me.tbo_MaxRampUp.Text = "1000"
        Me.tbo_MaxRampUp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ImaxPositive
        '
        Me.tbo_ImaxPositive.Location = New System.Drawing.Point(363, 103)
        Me.tbo_ImaxPositive.Name = "tbo_ImaxPositive"
        Me.tbo_ImaxPositive.Size = New System.Drawing.Size(70, 20)
        Me.tbo_ImaxPositive.TabIndex = 17
        Me.tbo_ImaxPositive.Text = "10"
        Me.tbo_ImaxPositive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_UdOpenCircuit
        '
        Me.lbl_UdOpenCircuit.AutoSize = True
        Me.lbl_UdOpenCircuit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UdOpenCircuit.Location = New System.Drawing.Point(768, 158)
        Me.lbl_UdOpenCircuit.Name = "lbl_UdOpenCircuit"
        Me.lbl_UdOpenCircuit.Size = New System.Drawing.Size(82, 13)
        Me.lbl_UdOpenCircuit.TabIndex = 291
        Me.lbl_UdOpenCircuit.Text = "Ud open circuit "
        '
        'lbl_Ud10VValue
        '
        Me.lbl_Ud10VValue.AutoSize = True
        Me.lbl_Ud10VValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ud10VValue.Location = New System.Drawing.Point(768, 132)
        Me.lbl_Ud10VValue.Name = "lbl_Ud10VValue"
        Me.lbl_Ud10VValue.Size = New System.Drawing.Size(72, 13)
        Me.lbl_Ud10VValue.TabIndex = 290
        Me.lbl_Ud10VValue.Text = "Ud 10V value"
        '
        'lbl_UdOpenCircuit_V
        '
        Me.lbl_UdOpenCircuit_V.AutoSize = True
        Me.lbl_UdOpenCircuit_V.Location = New System.Drawing.Point(953, 158)
        Me.lbl_UdOpenCircuit_V.Name = "lbl_UdOpenCircuit_V"
        Me.lbl_UdOpenCircuit_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_UdOpenCircuit_V.TabIndex = 289
        Me.lbl_UdOpenCircuit_V.Text = "V"
        '
        'lbl_Ud10VValue_V
        '
        Me.lbl_Ud10VValue_V.AutoSize = True
        Me.lbl_Ud10VValue_V.Location = New System.Drawing.Point(952, 132)
        Me.lbl_Ud10VValue_V.Name = "lbl_Ud10VValue_V"
        Me.lbl_Ud10VValue_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_Ud10VValue_V.TabIndex = 288
        Me.lbl_Ud10VValue_V.Text = "V"
        '
        'lbl_IminNegative
        '
        Me.lbl_IminNegative.AutoSize = True
        Me.lbl_IminNegative.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_IminNegative.Location = New System.Drawing.Point(271, 236)
        Me.lbl_IminNegative.Name = "lbl_IminNegative"
        Me.lbl_IminNegative.Size = New System.Drawing.Size(70, 13)
        Me.lbl_IminNegative.TabIndex = 287
        Me.lbl_IminNegative.Text = "Imin negative"
        '
        'lbl_IminPositive
        '
        Me.lbl_IminPositive.AutoSize = True
        Me.lbl_IminPositive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_IminPositive.Location = New System.Drawing.Point(271, 210)
        Me.lbl_IminPositive.Name = "lbl_IminPositive"
        Me.lbl_IminPositive.Size = New System.Drawing.Size(65, 13)
        Me.lbl_IminPositive.TabIndex = 286
        Me.lbl_IminPositive.Text = "Imin positive"
        '
        'lbl_IminNegative_A
        '
        Me.lbl_IminNegative_A.AutoSize = True
        Me.lbl_IminNegative_A.Location = New System.Drawing.Point(441, 236)
        Me.lbl_IminNegative_A.Name = "lbl_IminNegative_A"
        Me.lbl_IminNegative_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_IminNegative_A.TabIndex = 285
        Me.lbl_IminNegative_A.Text = "A"
        '
        'lbl_IminPositive_A
        '
        Me.lbl_IminPositive_A.AutoSize = True
        Me.lbl_IminPositive_A.Location = New System.Drawing.Point(440, 210)
        Me.lbl_IminPositive_A.Name = "lbl_IminPositive_A"
        Me.lbl_IminPositive_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_IminPositive_A.TabIndex = 284
        Me.lbl_IminPositive_A.Text = "A"
        '
        'lbl_MaxControllerDeviationValue
        '
        Me.lbl_MaxControllerDeviationValue.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_MaxControllerDeviationValue.Location = New System.Drawing.Point(878, 408)
        Me.lbl_MaxControllerDeviationValue.Name = "lbl_MaxControllerDeviationValue"
        Me.lbl_MaxControllerDeviationValue.Size = New System.Drawing.Size(70, 19)
        Me.lbl_MaxControllerDeviationValue.TabIndex = 235
        Me.lbl_MaxControllerDeviationValue.Text = "1mA"
        Me.lbl_MaxControllerDeviationValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ActualValueAFactorValue
        '
        Me.lbl_ActualValueAFactorValue.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_ActualValueAFactorValue.Location = New System.Drawing.Point(876, 233)
        Me.lbl_ActualValueAFactorValue.Name = "lbl_ActualValueAFactorValue"
        Me.lbl_ActualValueAFactorValue.Size = New System.Drawing.Size(70, 19)
        Me.lbl_ActualValueAFactorValue.TabIndex = 275
        Me.lbl_ActualValueAFactorValue.Text = "1,0000000"
        Me.lbl_ActualValueAFactorValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MaxControllerDeviation
        '
        Me.lbl_MaxControllerDeviation.AutoSize = True
        Me.lbl_MaxControllerDeviation.Location = New System.Drawing.Point(768, 411)
        Me.lbl_MaxControllerDeviation.Name = "lbl_MaxControllerDeviation"
        Me.lbl_MaxControllerDeviation.Size = New System.Drawing.Size(104, 13)
        Me.lbl_MaxControllerDeviation.TabIndex = 41
        Me.lbl_MaxControllerDeviation.Text = "Max Contr. deviation"
        '
        'lbl_ActualValueAFactor
        '
        Me.lbl_ActualValueAFactor.AutoSize = True
        Me.lbl_ActualValueAFactor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_ActualValueAFactor.Location = New System.Drawing.Point(768, 236)
        Me.lbl_ActualValueAFactor.Name = "lbl_ActualValueAFactor"
        Me.lbl_ActualValueAFactor.Size = New System.Drawing.Size(99, 13)
        Me.lbl_ActualValueAFactor.TabIndex = 274
        Me.lbl_ActualValueAFactor.Text = "Act value A factor *"
        '
        'lbl_DCCT10Volts
        '
        Me.lbl_DCCT10Volts.AutoSize = True
        Me.lbl_DCCT10Volts.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_DCCT10Volts.Location = New System.Drawing.Point(768, 210)
        Me.lbl_DCCT10Volts.Name = "lbl_DCCT10Volts"
        Me.lbl_DCCT10Volts.Size = New System.Drawing.Size(83, 13)
        Me.lbl_DCCT10Volts.TabIndex = 271
        Me.lbl_DCCT10Volts.Text = "DCCT     10V =*"
        '
        'lbl_H2OFlow
        '
        Me.lbl_H2OFlow.AutoSize = True
        Me.lbl_H2OFlow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_H2OFlow.Location = New System.Drawing.Point(768, 184)
        Me.lbl_H2OFlow.Name = "lbl_H2OFlow"
        Me.lbl_H2OFlow.Size = New System.Drawing.Size(51, 13)
        Me.lbl_H2OFlow.TabIndex = 272
        Me.lbl_H2OFlow.Text = "H2O flow"
        '
        'lbl_IEarthBurden
        '
        Me.lbl_IEarthBurden.AutoSize = True
        Me.lbl_IEarthBurden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_IEarthBurden.Location = New System.Drawing.Point(768, 106)
        Me.lbl_IEarthBurden.Name = "lbl_IEarthBurden"
        Me.lbl_IEarthBurden.Size = New System.Drawing.Size(70, 13)
        Me.lbl_IEarthBurden.TabIndex = 273
        Me.lbl_IEarthBurden.Text = "Iearth burden"
        '
        'lbl_IPBurden
        '
        Me.lbl_IPBurden.AutoSize = True
        Me.lbl_IPBurden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_IPBurden.Location = New System.Drawing.Point(768, 80)
        Me.lbl_IPBurden.Name = "lbl_IPBurden"
        Me.lbl_IPBurden.Size = New System.Drawing.Size(52, 13)
        Me.lbl_IPBurden.TabIndex = 281
        Me.lbl_IPBurden.Text = "Ip burden"
        '
        'lbl_TransducerRatio
        '
        Me.lbl_TransducerRatio.AutoSize = True
        Me.lbl_TransducerRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TransducerRatio.Location = New System.Drawing.Point(768, 54)
        Me.lbl_TransducerRatio.Name = "lbl_TransducerRatio"
        Me.lbl_TransducerRatio.Size = New System.Drawing.Size(84, 13)
        Me.lbl_TransducerRatio.TabIndex = 282
        Me.lbl_TransducerRatio.Text = "Transducer ratio"
        '
        'lbl_Ip10VValue
        '
        Me.lbl_Ip10VValue.AutoSize = True
        Me.lbl_Ip10VValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ip10VValue.Location = New System.Drawing.Point(768, 28)
        Me.lbl_Ip10VValue.Name = "lbl_Ip10VValue"
        Me.lbl_Ip10VValue.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Ip10VValue.TabIndex = 283
        Me.lbl_Ip10VValue.Text = "Ip 10V value"
        '
        'lbl_LoadResistor
        '
        Me.lbl_LoadResistor.AutoSize = True
        Me.lbl_LoadResistor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoadResistor.Location = New System.Drawing.Point(271, 82)
        Me.lbl_LoadResistor.Name = "lbl_LoadResistor"
        Me.lbl_LoadResistor.Size = New System.Drawing.Size(45, 13)
        Me.lbl_LoadResistor.TabIndex = 280
        Me.lbl_LoadResistor.Text = "Resistor"
        '
        'lbl_LoadName
        '
        Me.lbl_LoadName.AutoSize = True
        Me.lbl_LoadName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoadName.Location = New System.Drawing.Point(271, 28)
        Me.lbl_LoadName.Name = "lbl_LoadName"
        Me.lbl_LoadName.Size = New System.Drawing.Size(35, 13)
        Me.lbl_LoadName.TabIndex = 277
        Me.lbl_LoadName.Text = "Name"
        '
        'lbl_LoadInductance
        '
        Me.lbl_LoadInductance.AutoSize = True
        Me.lbl_LoadInductance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoadInductance.Location = New System.Drawing.Point(271, 54)
        Me.lbl_LoadInductance.Name = "lbl_LoadInductance"
        Me.lbl_LoadInductance.Size = New System.Drawing.Size(61, 13)
        Me.lbl_LoadInductance.TabIndex = 278
        Me.lbl_LoadInductance.Text = "Inductance"
        '
        'lbl_MaxRepetitionRate_Hz
        '
        Me.lbl_MaxRepetitionRate_Hz.AutoSize = True
        Me.lbl_MaxRepetitionRate_Hz.Location = New System.Drawing.Point(705, 106)
        Me.lbl_MaxRepetitionRate_Hz.Name = "lbl_MaxRepetitionRate_Hz"
        Me.lbl_MaxRepetitionRate_Hz.Size = New System.Drawing.Size(20, 13)
        Me.lbl_MaxRepetitionRate_Hz.TabIndex = 268
        Me.lbl_MaxRepetitionRate_Hz.Text = "Hz"
        '
        'lbl_MaxFlattop_ms
        '
        Me.lbl_MaxFlattop_ms.AutoSize = True
        Me.lbl_MaxFlattop_ms.Location = New System.Drawing.Point(705, 82)
        Me.lbl_MaxFlattop_ms.Name = "lbl_MaxFlattop_ms"
        Me.lbl_MaxFlattop_ms.Size = New System.Drawing.Size(20, 13)
        Me.lbl_MaxFlattop_ms.TabIndex = 267
        Me.lbl_MaxFlattop_ms.Text = "ms"
        '
        'lbl_MaxRampDown_ms
        '
        Me.lbl_MaxRampDown_ms.AutoSize = True
        Me.lbl_MaxRampDown_ms.Location = New System.Drawing.Point(705, 54)
        Me.lbl_MaxRampDown_ms.Name = "lbl_MaxRampDown_ms"
        Me.lbl_MaxRampDown_ms.Size = New System.Drawing.Size(20, 13)
        Me.lbl_MaxRampDown_ms.TabIndex = 266
        Me.lbl_MaxRampDown_ms.Text = "ms"
        '
        'lbl_MaxRampUp_ms
        '
        Me.lbl_MaxRampUp_ms.AutoSize = True
        Me.lbl_MaxRampUp_ms.Location = New System.Drawing.Point(705, 28)
        Me.lbl_MaxRampUp_ms.Name = "lbl_MaxRampUp_ms"
        Me.lbl_MaxRampUp_ms.Size = New System.Drawing.Size(20, 13)
        Me.lbl_MaxRampUp_ms.TabIndex = 265
        Me.lbl_MaxRampUp_ms.Text = "ms"
        '
        'lbl_LoadResistor_mOhm
        '
        Me.lbl_LoadResistor_mOhm.AutoSize = True
        Me.lbl_LoadResistor_mOhm.Location = New System.Drawing.Point(440, 82)
        Me.lbl_LoadResistor_mOhm.Name = "lbl_LoadResistor_mOhm"
        Me.lbl_LoadResistor_mOhm.Size = New System.Drawing.Size(24, 13)
        Me.lbl_LoadResistor_mOhm.TabIndex = 270
        Me.lbl_LoadResistor_mOhm.Text = "mΩ"
        '
        'lbl_LoadInductance_mH
        '
        Me.lbl_LoadInductance_mH.AutoSize = True
        Me.lbl_LoadInductance_mH.Location = New System.Drawing.Point(440, 54)
        Me.lbl_LoadInductance_mH.Name = "lbl_LoadInductance_mH"
        Me.lbl_LoadInductance_mH.Size = New System.Drawing.Size(23, 13)
        Me.lbl_LoadInductance_mH.TabIndex = 269
        Me.lbl_LoadInductance_mH.Text = "mH"
        '
        'lbl_Accuracy
        '
        Me.lbl_Accuracy.AutoSize = True
        Me.lbl_Accuracy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Accuracy.Location = New System.Drawing.Point(873, 332)
        Me.lbl_Accuracy.Name = "lbl_Accuracy"
        Me.lbl_Accuracy.Size = New System.Drawing.Size(52, 13)
        Me.lbl_Accuracy.TabIndex = 239
        Me.lbl_Accuracy.Text = "Accuracy"
        '
        'lbl_PSUData_UnitParameters
        '
        Me.lbl_PSUData_UnitParameters.AutoSize = True
        Me.lbl_PSUData_UnitParameters.Location = New System.Drawing.Point(109, 6)
        Me.lbl_PSUData_UnitParameters.Name = "lbl_PSUData_UnitParameters"
        Me.lbl_PSUData_UnitParameters.Size = New System.Drawing.Size(81, 13)
        Me.lbl_PSUData_UnitParameters.TabIndex = 238
        Me.lbl_PSUData_UnitParameters.Text = "Unit parameters"
        '
        'lbl_PSUData_Timing
        '
        Me.lbl_PSUData_Timing.AutoSize = True
        Me.lbl_PSUData_Timing.Location = New System.Drawing.Point(626, 6)
        Me.lbl_PSUData_Timing.Name = "lbl_PSUData_Timing"
        Me.lbl_PSUData_Timing.Size = New System.Drawing.Size(38, 13)
        Me.lbl_PSUData_Timing.TabIndex = 263
        Me.lbl_PSUData_Timing.Text = "Timing"
        '
        'lbl_PSUData_LoadData
        '
        Me.lbl_PSUData_LoadData.AutoSize = True
        Me.lbl_PSUData_LoadData.Location = New System.Drawing.Point(360, 6)
        Me.lbl_PSUData_LoadData.Name = "lbl_PSUData_LoadData"
        Me.lbl_PSUData_LoadData.Size = New System.Drawing.Size(55, 13)
        Me.lbl_PSUData_LoadData.TabIndex = 264
        Me.lbl_PSUData_LoadData.Text = "Load data"
        '
        'lbl_PSUData_Measurement
        '
        Me.lbl_PSUData_Measurement.AutoSize = True
        Me.lbl_PSUData_Measurement.Location = New System.Drawing.Point(873, 6)
        Me.lbl_PSUData_Measurement.Name = "lbl_PSUData_Measurement"
        Me.lbl_PSUData_Measurement.Size = New System.Drawing.Size(71, 13)
        Me.lbl_PSUData_Measurement.TabIndex = 262
        Me.lbl_PSUData_Measurement.Text = "Measurement"
        '
        'lbl_InominalNegative
        '
        Me.lbl_InominalNegative.AutoSize = True
        Me.lbl_InominalNegative.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InominalNegative.Location = New System.Drawing.Point(271, 184)
        Me.lbl_InominalNegative.Name = "lbl_InominalNegative"
        Me.lbl_InominalNegative.Size = New System.Drawing.Size(90, 13)
        Me.lbl_InominalNegative.TabIndex = 261
        Me.lbl_InominalNegative.Text = "Inominal negative"
        '
        'lbl_DCCT10Volts_A
        '
        Me.lbl_DCCT10Volts_A.AutoSize = True
        Me.lbl_DCCT10Volts_A.Location = New System.Drawing.Point(952, 210)
        Me.lbl_DCCT10Volts_A.Name = "lbl_DCCT10Volts_A"
        Me.lbl_DCCT10Volts_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DCCT10Volts_A.TabIndex = 255
        Me.lbl_DCCT10Volts_A.Text = "A"
        '
        'lbl_InominalPositive
        '
        Me.lbl_InominalPositive.AutoSize = True
        Me.lbl_InominalPositive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InominalPositive.Location = New System.Drawing.Point(271, 158)
        Me.lbl_InominalPositive.Name = "lbl_InominalPositive"
        Me.lbl_InominalPositive.Size = New System.Drawing.Size(85, 13)
        Me.lbl_InominalPositive.TabIndex = 260
        Me.lbl_InominalPositive.Text = "Inominal positive"
        '
        'lbl_H2OFlow_LperMin
        '
        Me.lbl_H2OFlow_LperMin.AutoSize = True
        Me.lbl_H2OFlow_LperMin.Location = New System.Drawing.Point(952, 184)
        Me.lbl_H2OFlow_LperMin.Name = "lbl_H2OFlow_LperMin"
        Me.lbl_H2OFlow_LperMin.Size = New System.Drawing.Size(30, 13)
        Me.lbl_H2OFlow_LperMin.TabIndex = 259
        Me.lbl_H2OFlow_LperMin.Text = "l/min"
        '
        'lbl_IEarthBurden_Ohm
        '
        Me.lbl_IEarthBurden_Ohm.AutoSize = True
        Me.lbl_IEarthBurden_Ohm.Location = New System.Drawing.Point(952, 106)
        Me.lbl_IEarthBurden_Ohm.Name = "lbl_IEarthBurden_Ohm"
        Me.lbl_IEarthBurden_Ohm.Size = New System.Drawing.Size(16, 13)
        Me.lbl_IEarthBurden_Ohm.TabIndex = 258
        Me.lbl_IEarthBurden_Ohm.Text = "Ω"
        '
        'lbl_ImaxPositive_A
        '
        Me.lbl_ImaxPositive_A.AutoSize = True
        Me.lbl_ImaxPositive_A.Location = New System.Drawing.Point(440, 106)
        Me.lbl_ImaxPositive_A.Name = "lbl_ImaxPositive_A"
        Me.lbl_ImaxPositive_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ImaxPositive_A.TabIndex = 256
        Me.lbl_ImaxPositive_A.Text = "A"
        '
        'lbl_IPBurden_Ohm
        '
        Me.lbl_IPBurden_Ohm.AutoSize = True
        Me.lbl_IPBurden_Ohm.Location = New System.Drawing.Point(952, 82)
        Me.lbl_IPBurden_Ohm.Name = "lbl_IPBurden_Ohm"
        Me.lbl_IPBurden_Ohm.Size = New System.Drawing.Size(16, 13)
        Me.lbl_IPBurden_Ohm.TabIndex = 257
        Me.lbl_IPBurden_Ohm.Text = "Ω"
        '
        'lbl_Ip10VValue_A
        '
        Me.lbl_Ip10VValue_A.AutoSize = True
        Me.lbl_Ip10VValue_A.Location = New System.Drawing.Point(952, 28)
        Me.lbl_Ip10VValue_A.Name = "lbl_Ip10VValue_A"
        Me.lbl_Ip10VValue_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_Ip10VValue_A.TabIndex = 254
        Me.lbl_Ip10VValue_A.Text = "A"
        '
        'lbl_InominalNegative_A
        '
        Me.lbl_InominalNegative_A.AutoSize = True
        Me.lbl_InominalNegative_A.Location = New System.Drawing.Point(440, 184)
        Me.lbl_InominalNegative_A.Name = "lbl_InominalNegative_A"
        Me.lbl_InominalNegative_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_InominalNegative_A.TabIndex = 253
        Me.lbl_InominalNegative_A.Text = "A"
        '
        'lbl_InominalPositive_A
        '
        Me.lbl_InominalPositive_A.AutoSize = True
        Me.lbl_InominalPositive_A.Location = New System.Drawing.Point(440, 158)
        Me.lbl_InominalPositive_A.Name = "lbl_InominalPositive_A"
        Me.lbl_InominalPositive_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_InominalPositive_A.TabIndex = 252
        Me.lbl_InominalPositive_A.Text = "A"
        '
        'lbl_ImaxNegative
        '
        Me.lbl_ImaxNegative.AutoSize = True
        Me.lbl_ImaxNegative.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ImaxNegative.Location = New System.Drawing.Point(271, 132)
        Me.lbl_ImaxNegative.Name = "lbl_ImaxNegative"
        Me.lbl_ImaxNegative.Size = New System.Drawing.Size(73, 13)
        Me.lbl_ImaxNegative.TabIndex = 251
        Me.lbl_ImaxNegative.Text = "Imax negative"
        '
        'lbl_MaxRepetitionRate
        '
        Me.lbl_MaxRepetitionRate.AutoSize = True
        Me.lbl_MaxRepetitionRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MaxRepetitionRate.Location = New System.Drawing.Point(527, 106)
        Me.lbl_MaxRepetitionRate.Name = "lbl_MaxRepetitionRate"
        Me.lbl_MaxRepetitionRate.Size = New System.Drawing.Size(97, 13)
        Me.lbl_MaxRepetitionRate.TabIndex = 246
        Me.lbl_MaxRepetitionRate.Text = "Max. repetition rate"
        '
        'lbl_MaxFlattop
        '
        Me.lbl_MaxFlattop.AutoSize = True
        Me.lbl_MaxFlattop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MaxFlattop.Location = New System.Drawing.Point(527, 82)
        Me.lbl_MaxFlattop.Name = "lbl_MaxFlattop"
        Me.lbl_MaxFlattop.Size = New System.Drawing.Size(62, 13)
        Me.lbl_MaxFlattop.TabIndex = 247
        Me.lbl_MaxFlattop.Text = "Max. flattop"
        '
        'lbl_MaxRampDown
        '
        Me.lbl_MaxRampDown.AutoSize = True
        Me.lbl_MaxRampDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MaxRampDown.Location = New System.Drawing.Point(527, 54)
        Me.lbl_MaxRampDown.Name = "lbl_MaxRampDown"
        Me.lbl_MaxRampDown.Size = New System.Drawing.Size(85, 13)
        Me.lbl_MaxRampDown.TabIndex = 249
        Me.lbl_MaxRampDown.Text = "Max. ramp down"
        '
        'lbl_ManufacturerNumber
        '
        Me.lbl_ManufacturerNumber.AutoSize = True
        Me.lbl_ManufacturerNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ManufacturerNumber.Location = New System.Drawing.Point(18, 54)
        Me.lbl_ManufacturerNumber.Name = "lbl_ManufacturerNumber"
        Me.lbl_ManufacturerNumber.Size = New System.Drawing.Size(90, 13)
        Me.lbl_ManufacturerNumber.TabIndex = 248
        Me.lbl_ManufacturerNumber.Text = "Manufacturer No."
        '
        'lbl_PSUSerialNumber
        '
        Me.lbl_PSUSerialNumber.AutoSize = True
        Me.lbl_PSUSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSUSerialNumber.Location = New System.Drawing.Point(18, 106)
        Me.lbl_PSUSerialNumber.Name = "lbl_PSUSerialNumber"
        Me.lbl_PSUSerialNumber.Size = New System.Drawing.Size(53, 13)
        Me.lbl_PSUSerialNumber.TabIndex = 242
        Me.lbl_PSUSerialNumber.Text = "Serial No."
        '
        'lbl_PSUDrawingNumber
        '
        Me.lbl_PSUDrawingNumber.AutoSize = True
        Me.lbl_PSUDrawingNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSUDrawingNumber.Location = New System.Drawing.Point(18, 80)
        Me.lbl_PSUDrawingNumber.Name = "lbl_PSUDrawingNumber"
        Me.lbl_PSUDrawingNumber.Size = New System.Drawing.Size(66, 13)
        Me.lbl_PSUDrawingNumber.TabIndex = 245
        Me.lbl_PSUDrawingNumber.Text = "Drawing No."
        '
        'lbl_PSUName
        '
        Me.lbl_PSUName.AutoSize = True
        Me.lbl_PSUName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSUName.Location = New System.Drawing.Point(18, 28)
        Me.lbl_PSUName.Name = "lbl_PSUName"
        Me.lbl_PSUName.Size = New System.Drawing.Size(70, 13)
        Me.lbl_PSUName.TabIndex = 250
        Me.lbl_PSUName.Text = "Device name"
        '
        'lbl_MaxRampUp
        '
        Me.lbl_MaxRampUp.AutoSize = True
        Me.lbl_MaxRampUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MaxRampUp.Location = New System.Drawing.Point(527, 28)
        Me.lbl_MaxRampUp.Name = "lbl_MaxRampUp"
        Me.lbl_MaxRampUp.Size = New System.Drawing.Size(71, 13)
        Me.lbl_MaxRampUp.TabIndex = 241
        Me.lbl_MaxRampUp.Text = "Max. ramp up"
        '
        'lbl_PSUIsFieldControlled
        '
        Me.lbl_PSUIsFieldControlled.AutoSize = True
        Me.lbl_PSUIsFieldControlled.Location = New System.Drawing.Point(279, 381)
        Me.lbl_PSUIsFieldControlled.Name = "lbl_PSUIsFieldControlled"
        Me.lbl_PSUIsFieldControlled.Size = New System.Drawing.Size(114, 13)
        Me.lbl_PSUIsFieldControlled.TabIndex = 25
        Me.lbl_PSUIsFieldControlled.Text = "PSU is Field Controlled"
        '
        'lbl_ImaxPositive
        '
        Me.lbl_ImaxPositive.AutoSize = True
        Me.lbl_ImaxPositive.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_ImaxPositive.Location = New System.Drawing.Point(271, 106)
        Me.lbl_ImaxPositive.Name = "lbl_ImaxPositive"
        Me.lbl_ImaxPositive.Size = New System.Drawing.Size(72, 13)
        Me.lbl_ImaxPositive.TabIndex = 243
        Me.lbl_ImaxPositive.Text = "Imax positive*"
        '
        'lbl_ImaxNegative_A
        '
        Me.lbl_ImaxNegative_A.AutoSize = True
        Me.lbl_ImaxNegative_A.Location = New System.Drawing.Point(440, 132)
        Me.lbl_ImaxNegative_A.Name = "lbl_ImaxNegative_A"
        Me.lbl_ImaxNegative_A.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ImaxNegative_A.TabIndex = 240
        Me.lbl_ImaxNegative_A.Text = "A"
        '
        'cbo_AccuracyCalculation
        '
        Me.cbo_AccuracyCalculation.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_AccuracyCalculation.FormattingEnabled = True
        Me.cbo_AccuracyCalculation.Items.AddRange(New Object() {"Absolut", "Relative"})
        Me.cbo_AccuracyCalculation.Location = New System.Drawing.Point(876, 379)
        Me.cbo_AccuracyCalculation.Name = "cbo_AccuracyCalculation"
        Me.cbo_AccuracyCalculation.Size = New System.Drawing.Size(106, 21)
        Me.cbo_AccuracyCalculation.TabIndex = 42
        Me.cbo_AccuracyCalculation.Text = "Absolut"
        '
        'lbl_AccuracyBasex10
        '
        Me.lbl_AccuracyBasex10.AutoSize = True
        Me.lbl_AccuracyBasex10.Location = New System.Drawing.Point(905, 356)
        Me.lbl_AccuracyBasex10.Name = "lbl_AccuracyBasex10"
        Me.lbl_AccuracyBasex10.Size = New System.Drawing.Size(24, 13)
        Me.lbl_AccuracyBasex10.TabIndex = 279
        Me.lbl_AccuracyBasex10.Text = "x10"
        '
        'lbl_line1b
        '
        Me.lbl_line1b.BackColor = System.Drawing.Color.Black
        Me.lbl_line1b.Location = New System.Drawing.Point(12, 13)
        Me.lbl_line1b.Name = "lbl_line1b"
        Me.lbl_line1b.Size = New System.Drawing.Size(227, 1)
        Me.lbl_line1b.TabIndex = 310
        '
        'lbl_line1c
        '
        Me.lbl_line1c.BackColor = System.Drawing.Color.Black
        Me.lbl_line1c.Location = New System.Drawing.Point(11, 182)
        Me.lbl_line1c.Name = "lbl_line1c"
        Me.lbl_line1c.Size = New System.Drawing.Size(227, 1)
        Me.lbl_line1c.TabIndex = 311
        '
        'lbl_line1a
        '
        Me.lbl_line1a.BackColor = System.Drawing.Color.Black
        Me.lbl_line1a.Location = New System.Drawing.Point(237, 13)
        Me.lbl_line1a.Name = "lbl_line1a"
        Me.lbl_line1a.Size = New System.Drawing.Size(1, 170)
        Me.lbl_line1a.TabIndex = 312
        '
        'lbl_line1d
        '
        Me.lbl_line1d.BackColor = System.Drawing.Color.Black
        Me.lbl_line1d.Location = New System.Drawing.Point(11, 13)
        Me.lbl_line1d.Name = "lbl_line1d"
        Me.lbl_line1d.Size = New System.Drawing.Size(1, 170)
        Me.lbl_line1d.TabIndex = 313
        '
        'lbl_line2b
        '
        Me.lbl_line2b.BackColor = System.Drawing.Color.Black
        Me.lbl_line2b.Location = New System.Drawing.Point(11, 204)
        Me.lbl_line2b.Name = "lbl_line2b"
        Me.lbl_line2b.Size = New System.Drawing.Size(227, 1)
        Me.lbl_line2b.TabIndex = 314
        '
        'lbl_line2c
        '
        Me.lbl_line2c.BackColor = System.Drawing.Color.Black
        Me.lbl_line2c.Location = New System.Drawing.Point(11, 204)
        Me.lbl_line2c.Name = "lbl_line2c"
        Me.lbl_line2c.Size = New System.Drawing.Size(1, 232)
        Me.lbl_line2c.TabIndex = 315
        '
        'lbl_line2a
        '
        Me.lbl_line2a.BackColor = System.Drawing.Color.Black
        Me.lbl_line2a.Location = New System.Drawing.Point(237, 204)
        Me.lbl_line2a.Name = "lbl_line2a"
        Me.lbl_line2a.Size = New System.Drawing.Size(1, 232)
        Me.lbl_line2a.TabIndex = 316
        '
        'lbl_line2d
        '
        Me.lbl_line2d.BackColor = System.Drawing.Color.Black
        Me.lbl_line2d.Location = New System.Drawing.Point(11, 435)
        Me.lbl_line2d.Name = "lbl_line2d"
        Me.lbl_line2d.Size = New System.Drawing.Size(227, 1)
        Me.lbl_line2d.TabIndex = 317
        '
        'lbl_line3b
        '
        Me.lbl_line3b.BackColor = System.Drawing.Color.Black
        Me.lbl_line3b.Location = New System.Drawing.Point(264, 13)
        Me.lbl_line3b.Name = "lbl_line3b"
        Me.lbl_line3b.Size = New System.Drawing.Size(226, 1)
        Me.lbl_line3b.TabIndex = 318
        '
        'lbl_line3c
        '
        Me.lbl_line3c.BackColor = System.Drawing.Color.Black
        Me.lbl_line3c.Location = New System.Drawing.Point(489, 13)
        Me.lbl_line3c.Name = "lbl_line3c"
        Me.lbl_line3c.Size = New System.Drawing.Size(1, 300)
        Me.lbl_line3c.TabIndex = 319
        '
        'lbl_line3d
        '
        Me.lbl_line3d.BackColor = System.Drawing.Color.Black
        Me.lbl_line3d.Location = New System.Drawing.Point(264, 13)
        Me.lbl_line3d.Name = "lbl_line3d"
        Me.lbl_line3d.Size = New System.Drawing.Size(1, 300)
        Me.lbl_line3d.TabIndex = 320
        '
        'lbl_line3a
        '
        Me.lbl_line3a.BackColor = System.Drawing.Color.Black
        Me.lbl_line3a.Location = New System.Drawing.Point(264, 311)
        Me.lbl_line3a.Name = "lbl_line3a"
        Me.lbl_line3a.Size = New System.Drawing.Size(226, 1)
        Me.lbl_line3a.TabIndex = 321
        '
        'lbl_line4a
        '
        Me.lbl_line4a.BackColor = System.Drawing.Color.Black
        Me.lbl_line4a.Location = New System.Drawing.Point(520, 13)
        Me.lbl_line4a.Name = "lbl_line4a"
        Me.lbl_line4a.Size = New System.Drawing.Size(212, 1)
        Me.lbl_line4a.TabIndex = 322
        '
        'lbl_line4b
        '
        Me.lbl_line4b.BackColor = System.Drawing.Color.Black
        Me.lbl_line4b.Location = New System.Drawing.Point(731, 13)
        Me.lbl_line4b.Name = "lbl_line4b"
        Me.lbl_line4b.Size = New System.Drawing.Size(1, 117)
        Me.lbl_line4b.TabIndex = 323
        '
        'lbl_line4c
        '
        Me.lbl_line4c.BackColor = System.Drawing.Color.Black
        Me.lbl_line4c.Location = New System.Drawing.Point(520, 13)
        Me.lbl_line4c.Name = "lbl_line4c"
        Me.lbl_line4c.Size = New System.Drawing.Size(1, 117)
        Me.lbl_line4c.TabIndex = 324
        '
        'lbl_line4d
        '
        Me.lbl_line4d.BackColor = System.Drawing.Color.Black
        Me.lbl_line4d.Location = New System.Drawing.Point(520, 129)
        Me.lbl_line4d.Name = "lbl_line4d"
        Me.lbl_line4d.Size = New System.Drawing.Size(212, 1)
        Me.lbl_line4d.TabIndex = 325
        '
        'lbl_line5a
        '
        Me.lbl_line5a.BackColor = System.Drawing.Color.Black
        Me.lbl_line5a.Location = New System.Drawing.Point(761, 13)
        Me.lbl_line5a.Name = "lbl_line5a"
        Me.lbl_line5a.Size = New System.Drawing.Size(228, 1)
        Me.lbl_line5a.TabIndex = 326
        '
        'lbl_line5b
        '
        Me.lbl_line5b.BackColor = System.Drawing.Color.Black
        Me.lbl_line5b.Location = New System.Drawing.Point(988, 13)
        Me.lbl_line5b.Name = "lbl_line5b"
        Me.lbl_line5b.Size = New System.Drawing.Size(1, 300)
        Me.lbl_line5b.TabIndex = 327
        '
        'lbl_line5c
        '
        Me.lbl_line5c.BackColor = System.Drawing.Color.Black
        Me.lbl_line5c.Location = New System.Drawing.Point(761, 13)
        Me.lbl_line5c.Name = "lbl_line5c"
        Me.lbl_line5c.Size = New System.Drawing.Size(1, 300)
        Me.lbl_line5c.TabIndex = 328
        '
        'lbl_line5d
        '
        Me.lbl_line5d.BackColor = System.Drawing.Color.Black
        Me.lbl_line5d.Location = New System.Drawing.Point(761, 312)
        Me.lbl_line5d.Name = "lbl_line5d"
        Me.lbl_line5d.Size = New System.Drawing.Size(228, 1)
        Me.lbl_line5d.TabIndex = 329
        '
        'lbl_line6a
        '
        Me.lbl_line6a.BackColor = System.Drawing.Color.Black
        Me.lbl_line6a.Location = New System.Drawing.Point(761, 338)
        Me.lbl_line6a.Name = "lbl_line6a"
        Me.lbl_line6a.Size = New System.Drawing.Size(228, 1)
        Me.lbl_line6a.TabIndex = 330
        '
        'lbl_line6c
        '
        Me.lbl_line6c.BackColor = System.Drawing.Color.Black
        Me.lbl_line6c.Location = New System.Drawing.Point(761, 338)
        Me.lbl_line6c.Name = "lbl_line6c"
        Me.lbl_line6c.Size = New System.Drawing.Size(1, 98)
        Me.lbl_line6c.TabIndex = 331
        '
        'lbl_line6d
        '
        Me.lbl_line6d.BackColor = System.Drawing.Color.Black
        Me.lbl_line6d.Location = New System.Drawing.Point(988, 338)
        Me.lbl_line6d.Name = "lbl_line6d"
        Me.lbl_line6d.Size = New System.Drawing.Size(1, 98)
        Me.lbl_line6d.TabIndex = 332
        '
        'lbl_line6b
        '
        Me.lbl_line6b.BackColor = System.Drawing.Color.Black
        Me.lbl_line6b.Location = New System.Drawing.Point(761, 435)
        Me.lbl_line6b.Name = "lbl_line6b"
        Me.lbl_line6b.Size = New System.Drawing.Size(228, 1)
        Me.lbl_line6b.TabIndex = 333
        '
        'lbl_AllOtherInformationIsPurelyInformal
        '
        Me.lbl_AllOtherInformationIsPurelyInformal.AutoSize = True
        Me.lbl_AllOtherInformationIsPurelyInformal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_AllOtherInformationIsPurelyInformal.Location = New System.Drawing.Point(761, 483)
        Me.lbl_AllOtherInformationIsPurelyInformal.Name = "lbl_AllOtherInformationIsPurelyInformal"
        Me.lbl_AllOtherInformationIsPurelyInformal.Size = New System.Drawing.Size(182, 13)
        Me.lbl_AllOtherInformationIsPurelyInformal.TabIndex = 306
        Me.lbl_AllOtherInformationIsPurelyInformal.Text = "All other information is purely informal."
        '
        'uc_MFUPSUData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_line6b)
        Me.Controls.Add(Me.lbl_line6d)
        Me.Controls.Add(Me.lbl_line6c)
        Me.Controls.Add(Me.lbl_line5d)
        Me.Controls.Add(Me.lbl_line5c)
        Me.Controls.Add(Me.lbl_line5b)
        Me.Controls.Add(Me.lbl_line4d)
        Me.Controls.Add(Me.lbl_line4c)
        Me.Controls.Add(Me.lbl_line4b)
        Me.Controls.Add(Me.lbl_line3a)
        Me.Controls.Add(Me.lbl_line3d)
        Me.Controls.Add(Me.lbl_line3c)
        Me.Controls.Add(Me.lbl_line2d)
        Me.Controls.Add(Me.lbl_line2a)
        Me.Controls.Add(Me.lbl_line2c)
        Me.Controls.Add(Me.lbl_line1d)
        Me.Controls.Add(Me.lbl_line1a)
        Me.Controls.Add(Me.lbl_line1c)
        Me.Controls.Add(Me.tbo_PSU_AID)
        Me.Controls.Add(Me.lbl_PSU_AID)
        Me.Controls.Add(Me.chk_CopyFactor)
        Me.Controls.Add(Me.chk_PSUIsFieldControlled)
        Me.Controls.Add(Me.tbo_ActualValueBFactor)
        Me.Controls.Add(Me.lbl_ActualValueBFactor)
        Me.Controls.Add(Me.lbl_AllOtherInformationIsPurelyInformal)
        Me.Controls.Add(Me.lbl_ValuesForDCCTCalculation)
        Me.Controls.Add(Me.lbl_ActualValue_PhysicalQuantity_D)
        Me.Controls.Add(Me.lbl_ActualValue_PhysicalQuantity_C)
        Me.Controls.Add(Me.lbl_ActualValue_PhysicalQuantity_B)
        Me.Controls.Add(Me.lbl_ActualValue_PhysicalQuantity_A)
        Me.Controls.Add(Me.lbl_SetValue_PhysicalQuantity_D)
        Me.Controls.Add(Me.lbl_SetValue_PhysicalQuantity_C)
        Me.Controls.Add(Me.lbl_SetValue_PhysicalQuantity_B)
        Me.Controls.Add(Me.lbl_SetValue_PhysicalQuantity_A)
        Me.Controls.Add(Me.cbo_ActualValue_PhysicalQuantity_D)
        Me.Controls.Add(Me.cbo_ActualValue_PhysicalQuantity_C)
        Me.Controls.Add(Me.cbo_ActualValue_PhysicalQuantity_B)
        Me.Controls.Add(Me.cbo_ActualValue_PhysicalQuantity_A)
        Me.Controls.Add(Me.cbo_SetValue_PhysicalQuantity_D)
        Me.Controls.Add(Me.cbo_SetValue_PhysicalQuantity_C)
        Me.Controls.Add(Me.cbo_SetValue_PhysicalQuantity_B)
        Me.Controls.Add(Me.lbl_PSUpolarity)
        Me.Controls.Add(Me.lbl_PSUData_PhysicalQuantities)
        Me.Controls.Add(Me.cbo_SetValue_PhysicalQuantity_A)
        Me.Controls.Add(Me.cbo_PSUpolarity)
        Me.Controls.Add(Me.lbl_ULoad10VValue)
        Me.Controls.Add(Me.lbl_ULoadMax)
        Me.Controls.Add(Me.lbl_ULoad10VValue_V)
        Me.Controls.Add(Me.lbl_ULoadMax_V)
        Me.Controls.Add(Me.tbo_ULoad10VValue)
        Me.Controls.Add(Me.tbo_ULoadMax)
        Me.Controls.Add(Me.tbo_UdOpenCircuit)
        Me.Controls.Add(Me.tbo_Ud10VValue)
        Me.Controls.Add(Me.tbo_IminNegative)
        Me.Controls.Add(Me.tbo_IminPositive)
        Me.Controls.Add(Me.tbo_DCCT10Volts)
        Me.Controls.Add(Me.tbo_H2OFlow)
        Me.Controls.Add(Me.tbo_IEarthBurden)
        Me.Controls.Add(Me.tbo_IPBurden)
        Me.Controls.Add(Me.tbo_TransducerRatio)
        Me.Controls.Add(Me.tbo_Ip10VValue)
        Me.Controls.Add(Me.tbo_LoadResistor)
        Me.Controls.Add(Me.tbo_LoadName)
        Me.Controls.Add(Me.tbo_LoadInductance)
        Me.Controls.Add(Me.tbo_AccuracyExponent)
        Me.Controls.Add(Me.tbo_AccuracyBase)
        Me.Controls.Add(Me.tbo_InominalNegative)
        Me.Controls.Add(Me.tbo_InominalPositive)
        Me.Controls.Add(Me.tbo_MaxRepetitionRate)
        Me.Controls.Add(Me.tbo_MaxFlattop)
        Me.Controls.Add(Me.tbo_ImaxNegative)
        Me.Controls.Add(Me.tbo_PSUManufacturerNumber)
        Me.Controls.Add(Me.tbo_PSUSerialNumber)
        Me.Controls.Add(Me.tbo_PSUDrawingNumber)
        Me.Controls.Add(Me.tbo_MaxRampDown)
        Me.Controls.Add(Me.tbo_PSUName)
        Me.Controls.Add(Me.tbo_MaxRampUp)
        Me.Controls.Add(Me.tbo_ImaxPositive)
        Me.Controls.Add(Me.lbl_UdOpenCircuit)
        Me.Controls.Add(Me.lbl_Ud10VValue)
        Me.Controls.Add(Me.lbl_UdOpenCircuit_V)
        Me.Controls.Add(Me.lbl_Ud10VValue_V)
        Me.Controls.Add(Me.lbl_IminNegative)
        Me.Controls.Add(Me.lbl_IminPositive)
        Me.Controls.Add(Me.lbl_IminNegative_A)
        Me.Controls.Add(Me.lbl_IminPositive_A)
        Me.Controls.Add(Me.lbl_MaxControllerDeviationValue)
        Me.Controls.Add(Me.lbl_ActualValueAFactorValue)
        Me.Controls.Add(Me.lbl_MaxControllerDeviation)
        Me.Controls.Add(Me.lbl_ActualValueAFactor)
        Me.Controls.Add(Me.lbl_DCCT10Volts)
        Me.Controls.Add(Me.lbl_H2OFlow)
        Me.Controls.Add(Me.lbl_IEarthBurden)
        Me.Controls.Add(Me.lbl_IPBurden)
        Me.Controls.Add(Me.lbl_TransducerRatio)
        Me.Controls.Add(Me.lbl_Ip10VValue)
        Me.Controls.Add(Me.lbl_LoadResistor)
        Me.Controls.Add(Me.lbl_LoadName)
        Me.Controls.Add(Me.lbl_LoadInductance)
        Me.Controls.Add(Me.lbl_MaxRepetitionRate_Hz)
        Me.Controls.Add(Me.lbl_MaxFlattop_ms)
        Me.Controls.Add(Me.lbl_MaxRampDown_ms)
        Me.Controls.Add(Me.lbl_MaxRampUp_ms)
        Me.Controls.Add(Me.lbl_LoadResistor_mOhm)
        Me.Controls.Add(Me.lbl_LoadInductance_mH)
        Me.Controls.Add(Me.lbl_Accuracy)
        Me.Controls.Add(Me.lbl_PSUData_UnitParameters)
        Me.Controls.Add(Me.lbl_PSUData_Timing)
        Me.Controls.Add(Me.lbl_PSUData_LoadData)
        Me.Controls.Add(Me.lbl_PSUData_Measurement)
        Me.Controls.Add(Me.lbl_InominalNegative)
        Me.Controls.Add(Me.lbl_DCCT10Volts_A)
        Me.Controls.Add(Me.lbl_InominalPositive)
        Me.Controls.Add(Me.lbl_H2OFlow_LperMin)
        Me.Controls.Add(Me.lbl_IEarthBurden_Ohm)
        Me.Controls.Add(Me.lbl_ImaxPositive_A)
        Me.Controls.Add(Me.lbl_IPBurden_Ohm)
        Me.Controls.Add(Me.lbl_Ip10VValue_A)
        Me.Controls.Add(Me.lbl_InominalNegative_A)
        Me.Controls.Add(Me.lbl_InominalPositive_A)
        Me.Controls.Add(Me.lbl_ImaxNegative)
        Me.Controls.Add(Me.lbl_MaxRepetitionRate)
        Me.Controls.Add(Me.lbl_MaxFlattop)
        Me.Controls.Add(Me.lbl_MaxRampDown)
        Me.Controls.Add(Me.lbl_ManufacturerNumber)
        Me.Controls.Add(Me.lbl_PSUSerialNumber)
        Me.Controls.Add(Me.lbl_PSUDrawingNumber)
        Me.Controls.Add(Me.lbl_PSUName)
        Me.Controls.Add(Me.lbl_MaxRampUp)
        Me.Controls.Add(Me.lbl_PSUIsFieldControlled)
        Me.Controls.Add(Me.lbl_ImaxPositive)
        Me.Controls.Add(Me.lbl_ImaxNegative_A)
        Me.Controls.Add(Me.cbo_AccuracyCalculation)
        Me.Controls.Add(Me.lbl_AccuracyBasex10)
        Me.Controls.Add(Me.lbl_line1b)
        Me.Controls.Add(Me.lbl_line2b)
        Me.Controls.Add(Me.lbl_line3b)
        Me.Controls.Add(Me.lbl_line4a)
        Me.Controls.Add(Me.lbl_line5a)
        Me.Controls.Add(Me.lbl_line6a)
        Me.Name = "uc_MFUPSUData"
        Me.Size = New System.Drawing.Size(1007, 568)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
