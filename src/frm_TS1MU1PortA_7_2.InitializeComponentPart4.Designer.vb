Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '
        'btn_SendSetValueD
        '
        Me.btn_SendSetValueD.Name = "btn_SendSetValueD"
        Me.btn_SendSetValueD.Size = New System.Drawing.Size(166, 20)
        Me.btn_SendSetValueD.TabIndex = 242
        Me.btn_SendSetValueD.Text = "Setvalue D"
        Me.btn_SendSetValueD.UseVisualStyleBackColor = True
        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(307, 564)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueD.TabIndex = 241
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SendSetValueC
        '
        Me.btn_SendSetValueC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueC.Location = New System.Drawing.Point(448, 539)
        Me.btn_SendSetValueC.Name = "btn_SendSetValueC"
        Me.btn_SendSetValueC.Size = New System.Drawing.Size(166, 20)
        Me.btn_SendSetValueC.TabIndex = 240
        Me.btn_SendSetValueC.Text = "Setvalue C"
        Me.btn_SendSetValueC.UseVisualStyleBackColor = True
        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(307, 540)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueC.TabIndex = 239
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SendSetValueB
        '
        Me.btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(448, 515)
        Me.btn_SendSetValueB.Name = "btn_SendSetValueB"
        Me.btn_SendSetValueB.Size = New System.Drawing.Size(166, 20)
        Me.btn_SendSetValueB.TabIndex = 238
        Me.btn_SendSetValueB.Text = "Setvalue B"
        Me.btn_SendSetValueB.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueA
        '
        Me.btn_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(448, 492)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(166, 20)
        Me.btn_SendSetValueA.TabIndex = 236
        Me.btn_SendSetValueA.Text = "Setvalue A"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(307, 492)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 235
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(307, 516)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 237
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DifferenceMultiplierController1
        '
        Me.DifferenceMultiplierController1.Location = New System.Drawing.Point(364, 16)
        Me.DifferenceMultiplierController1.Name = "DifferenceMultiplierController1"
        Me.DifferenceMultiplierController1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController1.psControlName = "Multiplier"
        Me.DifferenceMultiplierController1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController1.TabIndex = 139
        '
        'DifferenceMultiplierController2
        '
        Me.DifferenceMultiplierController2.Location = New System.Drawing.Point(364, 395)
        Me.DifferenceMultiplierController2.Name = "DifferenceMultiplierController2"
        Me.DifferenceMultiplierController2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController2.psControlName = "Multiplier"
        Me.DifferenceMultiplierController2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController2.TabIndex = 446
        '
        'PiController2Control
        '
        Me.PiController2Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController2Control.Location = New System.Drawing.Point(511, 248)
        Me.PiController2Control.Name = "PiController2Control"
        Me.PiController2Control.pbchk_ExpertMode_Visible = True
        Me.PiController2Control.pbIPartDisableComparatorActive = True
        Me.PiController2Control.pbP2PartComparatorActive = True
        Me.PiController2Control.pbStaticValueOutActive = True
        Me.PiController2Control.pbStaticValueOutComparatorEnable = True
        Me.PiController2Control.pbUserChangedControlSettings = False
        Me.PiController2Control.pdMaxVoltValue = 11.0R
        Me.PiController2Control.pdMinVoltValue = -11.0R
        Me.PiController2Control.pdUoMaxValue = 10.0R
        Me.PiController2Control.pdUoMinValue = -10.0R
        Me.PiController2Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController2Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController2Control.psControlName = Nothing
        Me.PiController2Control.Size = New System.Drawing.Size(170, 140)
        Me.PiController2Control.TabIndex = 301
        '
        'PiController1Control
        '
        Me.PiController1Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController1Control.Location = New System.Drawing.Point(511, 45)
        Me.PiController1Control.Name = "PiController1Control"
        Me.PiController1Control.pbchk_ExpertMode_Visible = True
        Me.PiController1Control.pbIPartDisableComparatorActive = True
        Me.PiController1Control.pbP2PartComparatorActive = True
        Me.PiController1Control.pbStaticValueOutActive = True
        Me.PiController1Control.pbStaticValueOutComparatorEnable = True
        Me.PiController1Control.pbUserChangedControlSettings = False
        Me.PiController1Control.pdMaxVoltValue = 11.0R
        Me.PiController1Control.pdMinVoltValue = -11.0R
        Me.PiController1Control.pdUoMaxValue = 10.0R
        Me.PiController1Control.pdUoMinValue = -10.0R
        Me.PiController1Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController1Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController1Control.psControlName = Nothing
        Me.PiController1Control.Size = New System.Drawing.Size(170, 140)
        Me.PiController1Control.TabIndex = 204
        '
        'TS1MU1SetValGenControl
        '
        Me.TS1MU1SetValGenControl.Location = New System.Drawing.Point(16, 121)
        Me.TS1MU1SetValGenControl.Name = "TS1MU1SetValGenControl"
        Me.TS1MU1SetValGenControl.pbActVal_IComparatorActiveVisible = True
        Me.TS1MU1SetValGenControl.pbDeltaIComparatorActiveVisible = True
        Me.TS1MU1SetValGenControl.pbUserChangedControlSettings = False
        Me.TS1MU1SetValGenControl.pdMaxVoltValue = 11.0R
        Me.TS1MU1SetValGenControl.pdMinVoltValue = -11.0R
        Me.TS1MU1SetValGenControl.psActVal_IOffThrLabelText = "Off thresh."
        Me.TS1MU1SetValGenControl.psActVal_IOnThrLabelText = "On thresh."
        Me.TS1MU1SetValGenControl.psControlName = "Data S&H"
        Me.TS1MU1SetValGenControl.psDeltaIOffThrLabelText = "Off thresh."
        Me.TS1MU1SetValGenControl.psDeltaIOnThrLabelText = "On thresh."
        Me.TS1MU1SetValGenControl.Size = New System.Drawing.Size(170, 25)
        Me.TS1MU1SetValGenControl.TabIndex = 508
        '
        'PwmControlVariableFrequenz_TS1MU1
        '
        Me.PwmControlVariableFrequenz_TS1MU1.Location = New System.Drawing.Point(793, 202)
        Me.PwmControlVariableFrequenz_TS1MU1.Name = "PwmControlVariableFrequenz_TS1MU1"
        Me.PwmControlVariableFrequenz_TS1MU1.pbHighPresicionModeActive = False
        Me.PwmControlVariableFrequenz_TS1MU1.pbModeEnable = True
        Me.PwmControlVariableFrequenz_TS1MU1.pbUserChangedControlSettings = False
        Me.PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOffResistorV1V4 = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOffResistorV5 = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOffResistorV6 = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOnResistorV1V4 = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOnResistorV5 = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOnResistorV6 = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdIGBTResistorMaxValue = 100.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdMaxVoltValue = 11.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdMinVoltValue = -11.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdOutputFrequency = 20.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdUoControllerBlockValue = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdUoMaxValue = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdUoMinValue = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdV5OnThreshold = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.pdV6OnThreshold = 0.0R
        Me.PwmControlVariableFrequenz_TS1MU1.piBlockModeSelectedIndex = 0
        Me.PwmControlVariableFrequenz_TS1MU1.piDeadtimeV1V4SelectedIndex = 0
        Me.PwmControlVariableFrequenz_TS1MU1.piDeadtimeV5SelectedIndex = 0
        Me.PwmControlVariableFrequenz_TS1MU1.piDeadtimeV6SelectedIndex = 0
        Me.PwmControlVariableFrequenz_TS1MU1.piModeSelectedIndex = 0
        Me.PwmControlVariableFrequenz_TS1MU1.piV5V6BlocktimeSelectedIndex = 0
        Me.PwmControlVariableFrequenz_TS1MU1.psControlName = "PWM"
        Me.PwmControlVariableFrequenz_TS1MU1.psDeadtimeV1V4SelectedItem = "0,5µSec"
        Me.PwmControlVariableFrequenz_TS1MU1.Size = New System.Drawing.Size(180, 25)
        Me.PwmControlVariableFrequenz_TS1MU1.TabIndex = 434
        '
        'SlopeLimiterControl_C2
        '
        Me.SlopeLimiterControl_C2.Location = New System.Drawing.Point(279, 257)
        Me.SlopeLimiterControl_C2.Name = "SlopeLimiterControl_C2"
        Me.SlopeLimiterControl_C2.pbUserChangedControlSettings = False
        Me.SlopeLimiterControl_C2.pdMaxVoltValue = 11.0R
        Me.SlopeLimiterControl_C2.pdMinVoltValue = -11.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_A = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_B = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_C = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_D = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_E = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTimeMaxValue = 10000.0R
        Me.SlopeLimiterControl_C2.pdThreshold_A = 0.0R
        Me.SlopeLimiterControl_C2.pdThreshold_B = 0.0R
        Me.SlopeLimiterControl_C2.pdThreshold_C = 0.0R
        Me.SlopeLimiterControl_C2.pdThreshold_D = 0.0R
        Me.SlopeLimiterControl_C2.pdUoMaxValue = 10.0R
        Me.SlopeLimiterControl_C2.pdUoMinValue = -10.0R
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_E = 0
        Me.SlopeLimiterControl_C2.Size = New System.Drawing.Size(130, 25)
        Me.SlopeLimiterControl_C2.TabIndex = 450
        '
        'SlopeLimiterControl_C1
        '
        Me.SlopeLimiterControl_C1.Location = New System.Drawing.Point(279, 63)
        Me.SlopeLimiterControl_C1.Name = "SlopeLimiterControl_C1"
        Me.SlopeLimiterControl_C1.pbUserChangedControlSettings = False
        Me.SlopeLimiterControl_C1.pdMaxVoltValue = 11.0R
        Me.SlopeLimiterControl_C1.pdMinVoltValue = -11.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_A = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_B = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_C = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_D = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_E = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTimeMaxValue = 10000.0R
        Me.SlopeLimiterControl_C1.pdThreshold_A = 0.0R
        Me.SlopeLimiterControl_C1.pdThreshold_B = 0.0R
        Me.SlopeLimiterControl_C1.pdThreshold_C = 0.0R
        Me.SlopeLimiterControl_C1.pdThreshold_D = 0.0R
        Me.SlopeLimiterControl_C1.pdUoMaxValue = 10.0R
        Me.SlopeLimiterControl_C1.pdUoMinValue = -10.0R
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_E = 0
        Me.SlopeLimiterControl_C1.Size = New System.Drawing.Size(130, 25)
        Me.SlopeLimiterControl_C1.TabIndex = 399
        '
        'TabHighspeedConfiguartion
        '
        Me.TabHighspeedConfiguartion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI3_Dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI3_Up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI1_Dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedInput_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedOutputADC_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedOutputADC_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI1_Up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedInput_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_WrHS_Param)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label107)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label196)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_DefineHS_DummyModuleUSI3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ADC_SendingHS_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHighSpeedData)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label103)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label85)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ReceivedHighSpeedData)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedChCfg)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label91)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label90)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label89)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label71)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label59)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label88)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label87)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label86)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label70)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label60)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label69)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label61)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label68)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label62)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label67)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label84)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label66)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label64)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label65)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ADC_SendingHS_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI3_dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI3_up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI1_dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI1_up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_IncomingHS_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_IncomingHS_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label98)
        Me.TabHighspeedConfiguartion.Location = New System.Drawing.Point(4, 22)
        Me.TabHighspeedConfiguartion.Name = "TabHighspeedConfiguartion"
        Me.TabHighspeedConfiguartion.Size = New System.Drawing.Size(1252, 601)
        Me.TabHighspeedConfiguartion.TabIndex = 3
        Me.TabHighspeedConfiguartion.Text = "USI Highspeed Configuration"
        '
        'MuxControl_HighspeedInput_A
        '
        Me.MuxControl_HighspeedInput_A.Location = New System.Drawing.Point(31, 248)
        Me.MuxControl_HighspeedInput_A.Name = "MuxControl_HighspeedInput_A"
        Me.MuxControl_HighspeedInput_A.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_A.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_A.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_A.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_A.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_A.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_A.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_A.TabIndex = 319
        '
        'MuxControl_SendingHS_USI1_Up
        '
        Me.MuxControl_SendingHS_USI1_Up.Location = New System.Drawing.Point(859, 171)
        Me.MuxControl_SendingHS_USI1_Up.Name = "MuxControl_SendingHS_USI1_Up"
        Me.MuxControl_SendingHS_USI1_Up.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI1_Up.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI1_Up.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI1_Up.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI1_Up.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI1_Up.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI1_Up.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI1_Up.TabIndex = 320
        '
        'MuxControl_HighspeedOutputADC_A
        '
        Me.MuxControl_HighspeedOutputADC_A.Location = New System.Drawing.Point(636, 171)
        Me.MuxControl_HighspeedOutputADC_A.Name = "MuxControl_HighspeedOutputADC_A"
        Me.MuxControl_HighspeedOutputADC_A.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedOutputADC_A.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedOutputADC_A.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedOutputADC_A.piControlLargeWidth = 190
        Me.MuxControl_HighspeedOutputADC_A.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedOutputADC_A.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedOutputADC_A.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedOutputADC_A.TabIndex = 322
        '
        'MuxControl_HighspeedOutputADC_B
        '
        Me.MuxControl_HighspeedOutputADC_B.Location = New System.Drawing.Point(636, 214)
        Me.MuxControl_HighspeedOutputADC_B.Name = "MuxControl_HighspeedOutputADC_B"
        Me.MuxControl_HighspeedOutputADC_B.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedOutputADC_B.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedOutputADC_B.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedOutputADC_B.piControlLargeWidth = 190
        Me.MuxControl_HighspeedOutputADC_B.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedOutputADC_B.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedOutputADC_B.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedOutputADC_B.TabIndex = 321
        '
        'MuxControl_HighspeedInput_B
        '
        Me.MuxControl_HighspeedInput_B.Location = New System.Drawing.Point(31, 289)
        Me.MuxControl_HighspeedInput_B.Name = "MuxControl_HighspeedInput_B"
        Me.MuxControl_HighspeedInput_B.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_B.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_B.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_B.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_B.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_B.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_B.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_B.TabIndex = 328
        '
        'MuxControl_SendingHS_USI1_Dw
        '
        Me.MuxControl_SendingHS_USI1_Dw.Location = New System.Drawing.Point(859, 214)
        Me.MuxControl_SendingHS_USI1_Dw.Name = "MuxControl_SendingHS_USI1_Dw"
        Me.MuxControl_SendingHS_USI1_Dw.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI1_Dw.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI1_Dw.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI1_Dw.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI1_Dw.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI1_Dw.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI1_Dw.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI1_Dw.TabIndex = 327
        '
        'MuxControl_SendingHS_USI3_Up
        '
        Me.MuxControl_SendingHS_USI3_Up.Location = New System.Drawing.Point(859, 255)
        Me.MuxControl_SendingHS_USI3_Up.Name = "MuxControl_SendingHS_USI3_Up"
        Me.MuxControl_SendingHS_USI3_Up.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI3_Up.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI3_Up.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI3_Up.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI3_Up.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI3_Up.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI3_Up.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI3_Up.TabIndex = 325
        '
        'MuxControl_SendingHS_USI3_Dw
        '
        Me.MuxControl_SendingHS_USI3_Dw.Location = New System.Drawing.Point(859, 300)
        Me.MuxControl_SendingHS_USI3_Dw.Name = "MuxControl_SendingHS_USI3_Dw"
        Me.MuxControl_SendingHS_USI3_Dw.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI3_Dw.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI3_Dw.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI3_Dw.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI3_Dw.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI3_Dw.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI3_Dw.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI3_Dw.TabIndex = 324
        '
        'btn_WrHS_Param
        '
        Me.btn_WrHS_Param.Location = New System.Drawing.Point(565, 524)
        Me.btn_WrHS_Param.Name = "btn_WrHS_Param"
        Me.btn_WrHS_Param.Size = New System.Drawing.Size(123, 46)
        Me.btn_WrHS_Param.TabIndex = 580
        Me.btn_WrHS_Param.Text = "Write HS param"
        Me.btn_WrHS_Param.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(626, 20)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 550)
        Me.Label107.TabIndex = 578
        Me.Label107.Text = "Label33"
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(28, 105)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 577
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data channel to the USI" & _
            " number"
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Black
        Me.Label196.Enabled = False
        Me.Label196.Location = New System.Drawing.Point(11, 162)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(591, 1)
        Me.Label196.TabIndex = 576
        Me.Label196.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI3
        '
        Me.btn_DefineHS_DummyModuleUSI3.Location = New System.Drawing.Point(278, 105)
        Me.btn_DefineHS_DummyModuleUSI3.Name = "btn_DefineHS_DummyModuleUSI3"
        Me.btn_DefineHS_DummyModuleUSI3.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI3.TabIndex = 575
        Me.btn_DefineHS_DummyModuleUSI3.Text = "Slave USI 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI3.UseVisualStyleBackColor = True
        '
        'lbl_ADC_SendingHS_B
        '
        Me.lbl_ADC_SendingHS_B.AutoSize = True
        Me.lbl_ADC_SendingHS_B.Location = New System.Drawing.Point(640, 201)
        Me.lbl_ADC_SendingHS_B.Name = "lbl_ADC_SendingHS_B"
        Me.lbl_ADC_SendingHS_B.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ADC_SendingHS_B.TabIndex = 557
        Me.lbl_ADC_SendingHS_B.Text = "ADC Multiplexer B"
        '
        'lbl_SendingHighSpeedData
        '
        Me.lbl_SendingHighSpeedData.AutoSize = True
        Me.lbl_SendingHighSpeedData.Location = New System.Drawing.Point(633, 105)
        Me.lbl_SendingHighSpeedData.Name = "lbl_SendingHighSpeedData"
        Me.lbl_SendingHighSpeedData.Size = New System.Drawing.Size(219, 39)
        Me.lbl_SendingHighSpeedData.TabIndex = 556
        Me.lbl_SendingHighSpeedData.Text = "Below is defined which intenal data should " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be connected to which outgoing High" & _
            "Speed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (USI Slave 1 or 3). "
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(215, 301)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 553
        Me.Label103.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(215, 261)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 551
        Me.Label85.Text = "Label60"
        '
        'lbl_ReceivedHighSpeedData
        '
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(28, 182)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 550
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "should be connected to which int" & _
            "ernal HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (A-B). "
        '
        'lbl_USIHighSpeedChCfg
        '
        Me.lbl_USIHighSpeedChCfg.AutoSize = True
        Me.lbl_USIHighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(3, 23)
        Me.lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
        Me.lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(432, 25)
        Me.lbl_USIHighSpeedChCfg.TabIndex = 517
        Me.lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
        '
        'btn_SendingHS_USI1
        '
        Me.btn_SendingHS_USI1.Enabled = False
        Me.btn_SendingHS_USI1.Location = New System.Drawing.Point(1073, 191)
        Me.btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
        Me.btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI1.TabIndex = 390
        Me.btn_SendingHS_USI1.Text = "Slave USI 1"
        Me.btn_SendingHS_USI1.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(839, 178)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 374
        Me.Label91.Text = "Label91"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(839, 262)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(6, 6)
        Me.Label90.TabIndex = 373
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(839, 222)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 372
        Me.Label89.Text = "Label89"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(1044, 311)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(10, 2)
        Me.Label71.TabIndex = 368
        Me.Label71.Text = "Label59"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(1045, 226)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 2)
        Me.Label59.TabIndex = 370
        Me.Label59.Text = "Label59"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Black
        Me.Label88.Enabled = False
        Me.Label88.Location = New System.Drawing.Point(841, 311)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 2)
        Me.Label88.TabIndex = 362
        Me.Label88.Text = "Label60"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(841, 264)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 363
        Me.Label87.Text = "Label60"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(822, 224)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 360
        Me.Label86.Text = "Label60"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Black
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(1043, 266)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(10, 2)
        Me.Label70.TabIndex = 367
        Me.Label70.Text = "Label60"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(1044, 181)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 2)
        Me.Label60.TabIndex = 365
        Me.Label60.Text = "Label60"
        '
        'btn_SendingHS_USI3
        '
        Me.btn_SendingHS_USI3.Enabled = False
        Me.btn_SendingHS_USI3.Location = New System.Drawing.Point(1073, 277)
        Me.btn_SendingHS_USI3.Name = "btn_SendingHS_USI3"
        Me.btn_SendingHS_USI3.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI3.TabIndex = 356
        Me.btn_SendingHS_USI3.Text = "Slave USI 3"
        Me.btn_SendingHS_USI3.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(1052, 294)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 17)
        Me.Label69.TabIndex = 354
        Me.Label69.Text = "Label36"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(1053, 209)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 352
        Me.Label61.Text = "Label36"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(1052, 294)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 2)
        Me.Label68.TabIndex = 348
        Me.Label68.Text = "Label37"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(1053, 209)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 350
        Me.Label62.Text = "Label37"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(1052, 266)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 19)
        Me.Label67.TabIndex = 344
        Me.Label67.Text = "Label33"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Enabled = False
        Me.Label84.Location = New System.Drawing.Point(841, 182)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(2, 129)
        Me.Label84.TabIndex = 347
        Me.Label84.Text = "Label33"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(1052, 283)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 2)
        Me.Label66.TabIndex = 339
        Me.Label66.Text = "Label34"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(1053, 181)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 345
        Me.Label64.Text = "Label33"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(1053, 198)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 342
        Me.Label65.Text = "Label34"
        '
        'lbl_ADC_SendingHS_A
        '
        Me.lbl_ADC_SendingHS_A.AutoSize = True
        Me.lbl_ADC_SendingHS_A.Location = New System.Drawing.Point(640, 155)
        Me.lbl_ADC_SendingHS_A.Name = "lbl_ADC_SendingHS_A"
        Me.lbl_ADC_SendingHS_A.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ADC_SendingHS_A.TabIndex = 316
        Me.lbl_ADC_SendingHS_A.Text = "ADC Multiplexer A"
        '
        'lbl_SendingHS_USI3_dw
        '
        Me.lbl_SendingHS_USI3_dw.AutoSize = True
        Me.lbl_SendingHS_USI3_dw.Location = New System.Drawing.Point(863, 283)
        Me.lbl_SendingHS_USI3_dw.Name = "lbl_SendingHS_USI3_dw"
        Me.lbl_SendingHS_USI3_dw.Size = New System.Drawing.Size(158, 13)
        Me.lbl_SendingHS_USI3_dw.TabIndex = 318
        Me.lbl_SendingHS_USI3_dw.Text = "Highspeed Outputmux Lowword"
        '
        'lbl_SendingHS_USI3_up
        '
        Me.lbl_SendingHS_USI3_up.AutoSize = True
        Me.lbl_SendingHS_USI3_up.Location = New System.Drawing.Point(863, 239)
        Me.lbl_SendingHS_USI3_up.Name = "lbl_SendingHS_USI3_up"
        Me.lbl_SendingHS_USI3_up.Size = New System.Drawing.Size(160, 13)
        Me.lbl_SendingHS_USI3_up.TabIndex = 317
        Me.lbl_SendingHS_USI3_up.Text = "Highspeed Outputmux Highword"
        '
        'lbl_SendingHS_USI1_dw
        '
        Me.lbl_SendingHS_USI1_dw.AutoSize = True
        Me.lbl_SendingHS_USI1_dw.Location = New System.Drawing.Point(863, 198)
        Me.lbl_SendingHS_USI1_dw.Name = "lbl_SendingHS_USI1_dw"
        Me.lbl_SendingHS_USI1_dw.Size = New System.Drawing.Size(158, 13)
        Me.lbl_SendingHS_USI1_dw.TabIndex = 315
        Me.lbl_SendingHS_USI1_dw.Text = "Highspeed Outputmux Lowword"
        '
        'lbl_SendingHS_USI1_up
        '
        Me.lbl_SendingHS_USI1_up.AutoSize = True
        Me.lbl_SendingHS_USI1_up.Location = New System.Drawing.Point(863, 155)
        Me.lbl_SendingHS_USI1_up.Name = "lbl_SendingHS_USI1_up"
        Me.lbl_SendingHS_USI1_up.Size = New System.Drawing.Size(160, 13)
        Me.lbl_SendingHS_USI1_up.TabIndex = 309
        Me.lbl_SendingHS_USI1_up.Text = "Highspeed Outputmux Highword"
        '
        'lbl_IncomingHS_B
        '
        Me.lbl_IncomingHS_B.AutoSize = True
        Me.lbl_IncomingHS_B.Location = New System.Drawing.Point(249, 296)
        Me.lbl_IncomingHS_B.Name = "lbl_IncomingHS_B"
        Me.lbl_IncomingHS_B.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_B.TabIndex = 312
        Me.lbl_IncomingHS_B.Text = "Highspeed Input B"
        '
        'lbl_IncomingHS_A
        '
        Me.lbl_IncomingHS_A.AutoSize = True
        Me.lbl_IncomingHS_A.Location = New System.Drawing.Point(249, 255)
        Me.lbl_IncomingHS_A.Name = "lbl_IncomingHS_A"
        Me.lbl_IncomingHS_A.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_A.TabIndex = 310
        Me.lbl_IncomingHS_A.Text = "Highspeed Input A"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(821, 180)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 378
        Me.Label98.Text = "Label60"
        '
        'TabModuleConfiguration
        '
        Me.TabModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC3)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC2)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC1)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC4)
        Me.TabModuleConfiguration.Controls.Add(Me.btn_SetDACConfiguartion)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DAC_Conf)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DAC_Gain)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DACOffset)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Gain_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Gain_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Gain_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Gain_2)
        Me.TabModuleConfiguration.Controls.Add(Me.Label180)
        Me.TabModuleConfiguration.Controls.Add(Me.Label181)
        Me.TabModuleConfiguration.Controls.Add(Me.Label182)
        Me.TabModuleConfiguration.Controls.Add(Me.Label183)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Offset_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Offset_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Offset_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DAC_Offset_2)
        Me.TabModuleConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabModuleConfiguration.Name = "TabModuleConfiguration"
        Me.TabModuleConfiguration.Size = New System.Drawing.Size(1252, 601)
        Me.TabModuleConfiguration.TabIndex = 4
        Me.TabModuleConfiguration.Text = "Module Configuration"
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(28, 130)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 312
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(28, 59)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 309
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(28, 83)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 310
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(28, 107)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 311
        '
        'btn_SetDACConfiguartion
        '
        Me.btn_SetDACConfiguartion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SetDACConfiguartion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SetDACConfiguartion.Location = New System.Drawing.Point(28, 171)
        Me.btn_SetDACConfiguartion.Name = "btn_SetDACConfiguartion"
        Me.btn_SetDACConfiguartion.Size = New System.Drawing.Size(190, 41)
        Me.btn_SetDACConfiguartion.TabIndex = 314
        Me.btn_SetDACConfiguartion.Text = "Write DAC configuration into module RAM"
        Me.btn_SetDACConfiguartion.UseVisualStyleBackColor = True
        '
        'lbl_DAC_Conf
        '
        Me.lbl_DAC_Conf.AutoSize = True
        Me.lbl_DAC_Conf.Location = New System.Drawing.Point(25, 33)
        Me.lbl_DAC_Conf.Name = "lbl_DAC_Conf"
        Me.lbl_DAC_Conf.Size = New System.Drawing.Size(94, 13)
        Me.lbl_DAC_Conf.TabIndex = 313
        Me.lbl_DAC_Conf.Text = "DAC Configuration"
        '
        'lbl_DAC_Gain
        '
        Me.lbl_DAC_Gain.Location = New System.Drawing.Point(284, 48)
        Me.lbl_DAC_Gain.Name = "lbl_DAC_Gain"
        Me.lbl_DAC_Gain.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DAC_Gain.TabIndex = 305
        Me.lbl_DAC_Gain.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(226, 48)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 307
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DAC_Gain_4
        '
        Me.tbo_DAC_Gain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_4.Location = New System.Drawing.Point(284, 136)
        Me.tbo_DAC_Gain_4.Name = "tbo_DAC_Gain_4"
        Me.tbo_DAC_Gain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_4.TabIndex = 304
        Me.tbo_DAC_Gain_4.Text = "1"
        Me.tbo_DAC_Gain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Gain_3
        '
        Me.tbo_DAC_Gain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_3.Location = New System.Drawing.Point(284, 112)
        Me.tbo_DAC_Gain_3.Name = "tbo_DAC_Gain_3"
        Me.tbo_DAC_Gain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_3.TabIndex = 303
        Me.tbo_DAC_Gain_3.Text = "1"
        Me.tbo_DAC_Gain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Gain_1
        '
        Me.tbo_DAC_Gain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_1.Location = New System.Drawing.Point(284, 64)
        Me.tbo_DAC_Gain_1.Name = "tbo_DAC_Gain_1"
        Me.tbo_DAC_Gain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_1.TabIndex = 301
        Me.tbo_DAC_Gain_1.Text = "1"
        Me.tbo_DAC_Gain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Gain_2
        '
        Me.tbo_DAC_Gain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_2.Location = New System.Drawing.Point(284, 88)
        Me.tbo_DAC_Gain_2.Name = "tbo_DAC_Gain_2"
        Me.tbo_DAC_Gain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_2.TabIndex = 302
        Me.tbo_DAC_Gain_2.Text = "1"
        Me.tbo_DAC_Gain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(342, 91)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(14, 13)
        Me.Label180.TabIndex = 300
        Me.Label180.Text = "V"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(342, 116)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(14, 13)
        Me.Label181.TabIndex = 299
        Me.Label181.Text = "V"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(342, 141)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(14, 13)
        Me.Label182.TabIndex = 298
        Me.Label182.Text = "V"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(342, 67)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(14, 13)
        Me.Label183.TabIndex = 297
        Me.Label183.Text = "V"
        '
        'tbo_DAC_Offset_4
        '
        Me.tbo_DAC_Offset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_4.Location = New System.Drawing.Point(226, 136)
        Me.tbo_DAC_Offset_4.Name = "tbo_DAC_Offset_4"
        Me.tbo_DAC_Offset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_4.TabIndex = 296
        Me.tbo_DAC_Offset_4.Text = "0"
        Me.tbo_DAC_Offset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Offset_3
        '
        Me.tbo_DAC_Offset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_3.Location = New System.Drawing.Point(226, 112)
        Me.tbo_DAC_Offset_3.Name = "tbo_DAC_Offset_3"
        Me.tbo_DAC_Offset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_3.TabIndex = 295
        Me.tbo_DAC_Offset_3.Text = "0"
        Me.tbo_DAC_Offset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Offset_1
        '
        Me.tbo_DAC_Offset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_1.Location = New System.Drawing.Point(226, 64)
        Me.tbo_DAC_Offset_1.Name = "tbo_DAC_Offset_1"
        Me.tbo_DAC_Offset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_1.TabIndex = 293
        Me.tbo_DAC_Offset_1.Text = "0"
        Me.tbo_DAC_Offset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Offset_2
        '
        Me.tbo_DAC_Offset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_2.Location = New System.Drawing.Point(226, 88)
        Me.tbo_DAC_Offset_2.Name = "tbo_DAC_Offset_2"
        Me.tbo_DAC_Offset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_2.TabIndex = 294
        Me.tbo_DAC_Offset_2.Text = "0"
        Me.tbo_DAC_Offset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frm_TS1MU1PortA_7_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 638)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_TS1MU1PortA_7_2"
        Me.ShowInTaskbar = False
        Me.Text = "TS1_MU1 Module"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.pbx_CardLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabInterlockConfiguration.PerformLayout()
        Me.TabControllerConfiguration.ResumeLayout(False)
        Me.TabControllerConfiguration.PerformLayout()
        Me.TabHighspeedConfiguartion.ResumeLayout(False)
        Me.TabHighspeedConfiguartion.PerformLayout()
        Me.TabModuleConfiguration.ResumeLayout(False)
        Me.TabModuleConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
