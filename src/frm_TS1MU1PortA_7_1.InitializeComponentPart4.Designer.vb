Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
    ' 
    ' tbo_SetValueC
    ' 
    tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_SetValueC.Location = New System.Drawing.Point(307, 540)
    tbo_SetValueC.Name = "tbo_SetValueC"
    tbo_SetValueC.Size = New System.Drawing.Size(103, 20)
    tbo_SetValueC.TabIndex = 239
    tbo_SetValueC.Text = "0"
    tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' btn_SendSetValueB
    ' 
    btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
    btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    btn_SendSetValueB.Location = New System.Drawing.Point(448, 515)
    btn_SendSetValueB.Name = "btn_SendSetValueB"
    btn_SendSetValueB.Size = New System.Drawing.Size(166, 20)
    btn_SendSetValueB.TabIndex = 238
    btn_SendSetValueB.Text = "Setvalue B"
    btn_SendSetValueB.UseVisualStyleBackColor = True
    ' 
    ' btn_SendSetValueA
    ' 
    btn_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
    btn_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    btn_SendSetValueA.Location = New System.Drawing.Point(448, 492)
    btn_SendSetValueA.Name = "btn_SendSetValueA"
    btn_SendSetValueA.Size = New System.Drawing.Size(166, 20)
    btn_SendSetValueA.TabIndex = 236
    btn_SendSetValueA.Text = "Setvalue A"
    btn_SendSetValueA.UseVisualStyleBackColor = True
    ' 
    ' tbo_SetValueA
    ' 
    tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_SetValueA.Location = New System.Drawing.Point(307, 492)
    tbo_SetValueA.Name = "tbo_SetValueA"
    tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
    tbo_SetValueA.TabIndex = 235
    tbo_SetValueA.Text = "0"
    tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' tbo_SetValueB
    ' 
    tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_SetValueB.Location = New System.Drawing.Point(307, 516)
    tbo_SetValueB.Name = "tbo_SetValueB"
    tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
    tbo_SetValueB.TabIndex = 237
    tbo_SetValueB.Text = "0"
    tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' DifferenceMultiplierController1
    ' 
    DifferenceMultiplierController1.Location = New System.Drawing.Point(364, 16)
    DifferenceMultiplierController1.Name = "DifferenceMultiplierController1"
    DifferenceMultiplierController1.pbUserChangedControlSettings = False
    DifferenceMultiplierController1.piMultiplierSelectedIndex = 0
    DifferenceMultiplierController1.piMultiplierSelectedValue = 1
    DifferenceMultiplierController1.psControlName = "Multiplier"
    DifferenceMultiplierController1.Size = New System.Drawing.Size(120, 25)
    DifferenceMultiplierController1.TabIndex = 139
    ' 
    ' DifferenceMultiplierController2
    ' 
    DifferenceMultiplierController2.Location = New System.Drawing.Point(364, 395)
    DifferenceMultiplierController2.Name = "DifferenceMultiplierController2"
    DifferenceMultiplierController2.pbUserChangedControlSettings = False
    DifferenceMultiplierController2.piMultiplierSelectedIndex = 0
    DifferenceMultiplierController2.piMultiplierSelectedValue = 1
    DifferenceMultiplierController2.psControlName = "Multiplier"
    DifferenceMultiplierController2.Size = New System.Drawing.Size(120, 25)
    DifferenceMultiplierController2.TabIndex = 446
    ' 
    ' PiController2Control
    ' 
    PiController2Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    PiController2Control.Location = New System.Drawing.Point(511, 248)
    PiController2Control.Name = "PiController2Control"
    PiController2Control.pbchk_ExpertMode_Visible = True
    PiController2Control.pbIPartDisableComparatorActive = True
    PiController2Control.pbP2PartComparatorActive = True
    PiController2Control.pbStaticValueOutActive = True
    PiController2Control.pbStaticValueOutComparatorEnable = True
    PiController2Control.pbUserChangedControlSettings = False
    PiController2Control.pdMaxVoltValue = 11.0R
    PiController2Control.pdMinVoltValue = -11.0R
    PiController2Control.pdUoMaxValue = 10.0R
    PiController2Control.pdUoMinValue = -10.0R
    PiController2Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
    PiController2Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
    PiController2Control.psControlName = Nothing
    PiController2Control.Size = New System.Drawing.Size(170, 140)
    PiController2Control.TabIndex = 301
    ' 
    ' PiController1Control
    ' 
    PiController1Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    PiController1Control.Location = New System.Drawing.Point(511, 45)
    PiController1Control.Name = "PiController1Control"
    PiController1Control.pbchk_ExpertMode_Visible = True
    PiController1Control.pbIPartDisableComparatorActive = True
    PiController1Control.pbP2PartComparatorActive = True
    PiController1Control.pbStaticValueOutActive = True
    PiController1Control.pbStaticValueOutComparatorEnable = True
    PiController1Control.pbUserChangedControlSettings = False
    PiController1Control.pdMaxVoltValue = 11.0R
    PiController1Control.pdMinVoltValue = -11.0R
    PiController1Control.pdUoMaxValue = 10.0R
    PiController1Control.pdUoMinValue = -10.0R
    PiController1Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
    PiController1Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
    PiController1Control.psControlName = Nothing
    PiController1Control.Size = New System.Drawing.Size(170, 140)
    PiController1Control.TabIndex = 204
    ' 
    ' TS1MU1SetValGenControl
    ' 
    TS1MU1SetValGenControl.Location = New System.Drawing.Point(16, 121)
    TS1MU1SetValGenControl.Name = "TS1MU1SetValGenControl"
    TS1MU1SetValGenControl.pbActVal_IComparatorActiveVisible = True
    TS1MU1SetValGenControl.pbDeltaIComparatorActiveVisible = True
    TS1MU1SetValGenControl.pbUserChangedControlSettings = False
    TS1MU1SetValGenControl.pdMaxVoltValue = 11.0R
    TS1MU1SetValGenControl.pdMinVoltValue = -11.0R
    TS1MU1SetValGenControl.psActVal_IOffThrLabelText = "Off thresh."
    TS1MU1SetValGenControl.psActVal_IOnThrLabelText = "On thresh."
    TS1MU1SetValGenControl.psControlName = "Data S&H"
    TS1MU1SetValGenControl.psDeltaIOffThrLabelText = "Off thresh."
    TS1MU1SetValGenControl.psDeltaIOnThrLabelText = "On thresh."
    TS1MU1SetValGenControl.Size = New System.Drawing.Size(170, 25)
    TS1MU1SetValGenControl.TabIndex = 508
    ' 
    ' PwmControlVariableFrequenz_TS1MU1
    ' 
    PwmControlVariableFrequenz_TS1MU1.Location = New System.Drawing.Point(793, 202)
    PwmControlVariableFrequenz_TS1MU1.Name = "PwmControlVariableFrequenz_TS1MU1"
    PwmControlVariableFrequenz_TS1MU1.pbHighPresicionModeActive = False
    PwmControlVariableFrequenz_TS1MU1.pbModeEnable = True
    PwmControlVariableFrequenz_TS1MU1.pbUserChangedControlSettings = False
    PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOffResistorV1V4 = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOffResistorV5 = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOffResistorV6 = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOnResistorV1V4 = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOnResistorV5 = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdIGBTGateOnResistorV6 = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdIGBTResistorMaxValue = 100.0R
    PwmControlVariableFrequenz_TS1MU1.pdMaxVoltValue = 11.0R
    PwmControlVariableFrequenz_TS1MU1.pdMinVoltValue = -11.0R
    PwmControlVariableFrequenz_TS1MU1.pdOutputFrequency = 20.0R
    PwmControlVariableFrequenz_TS1MU1.pdUoControllerBlockValue = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdUoMaxValue = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdUoMinValue = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdV5OnThreshold = 0.0R
    PwmControlVariableFrequenz_TS1MU1.pdV6OnThreshold = 0.0R
    PwmControlVariableFrequenz_TS1MU1.piBlockModeSelectedIndex = 0
    PwmControlVariableFrequenz_TS1MU1.piDeadtimeV1V4SelectedIndex = 0
    PwmControlVariableFrequenz_TS1MU1.piDeadtimeV5SelectedIndex = 0
    PwmControlVariableFrequenz_TS1MU1.piDeadtimeV6SelectedIndex = 0
    PwmControlVariableFrequenz_TS1MU1.piModeSelectedIndex = 0
    PwmControlVariableFrequenz_TS1MU1.piV5V6BlocktimeSelectedIndex = 0
    PwmControlVariableFrequenz_TS1MU1.psControlName = "PWM"
    PwmControlVariableFrequenz_TS1MU1.psDeadtimeV1V4SelectedItem = "0,5µSec"
    PwmControlVariableFrequenz_TS1MU1.Size = New System.Drawing.Size(180, 25)
    PwmControlVariableFrequenz_TS1MU1.TabIndex = 434
    ' 
    ' SlopeLimiterControl_C2
    ' 
    SlopeLimiterControl_C2.Location = New System.Drawing.Point(279, 257)
    SlopeLimiterControl_C2.Name = "SlopeLimiterControl_C2"
    SlopeLimiterControl_C2.pbUserChangedControlSettings = False
    SlopeLimiterControl_C2.pdMaxVoltValue = 11.0R
    SlopeLimiterControl_C2.pdMinVoltValue = -11.0R
    SlopeLimiterControl_C2.pdRampRiseTime_A = 0.0R
    SlopeLimiterControl_C2.pdRampRiseTime_B = 0.0R
    SlopeLimiterControl_C2.pdRampRiseTime_C = 0.0R
    SlopeLimiterControl_C2.pdRampRiseTime_D = 0.0R
    SlopeLimiterControl_C2.pdRampRiseTime_E = 0.0R
    SlopeLimiterControl_C2.pdRampRiseTimeMaxValue = 10000.0R
    SlopeLimiterControl_C2.pdThreshold_A = 0.0R
    SlopeLimiterControl_C2.pdThreshold_B = 0.0R
    SlopeLimiterControl_C2.pdThreshold_C = 0.0R
    SlopeLimiterControl_C2.pdThreshold_D = 0.0R
    SlopeLimiterControl_C2.pdUoMaxValue = 10.0R
    SlopeLimiterControl_C2.pdUoMinValue = -10.0R
    SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
    SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
    SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
    SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
    SlopeLimiterControl_C2.piRiseTimeUnit_E = 0
    SlopeLimiterControl_C2.Size = New System.Drawing.Size(130, 25)
    SlopeLimiterControl_C2.TabIndex = 450
    ' 
    ' SlopeLimiterControl_C1
    ' 
    SlopeLimiterControl_C1.Location = New System.Drawing.Point(279, 63)
    SlopeLimiterControl_C1.Name = "SlopeLimiterControl_C1"
    SlopeLimiterControl_C1.pbUserChangedControlSettings = False
    SlopeLimiterControl_C1.pdMaxVoltValue = 11.0R
    SlopeLimiterControl_C1.pdMinVoltValue = -11.0R
    SlopeLimiterControl_C1.pdRampRiseTime_A = 0.0R
    SlopeLimiterControl_C1.pdRampRiseTime_B = 0.0R
    SlopeLimiterControl_C1.pdRampRiseTime_C = 0.0R
    SlopeLimiterControl_C1.pdRampRiseTime_D = 0.0R
    SlopeLimiterControl_C1.pdRampRiseTime_E = 0.0R
    SlopeLimiterControl_C1.pdRampRiseTimeMaxValue = 10000.0R
    SlopeLimiterControl_C1.pdThreshold_A = 0.0R
    SlopeLimiterControl_C1.pdThreshold_B = 0.0R
    SlopeLimiterControl_C1.pdThreshold_C = 0.0R
    SlopeLimiterControl_C1.pdThreshold_D = 0.0R
    SlopeLimiterControl_C1.pdUoMaxValue = 10.0R
    SlopeLimiterControl_C1.pdUoMinValue = -10.0R
    SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
    SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
    SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
    SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
    SlopeLimiterControl_C1.piRiseTimeUnit_E = 0
    SlopeLimiterControl_C1.Size = New System.Drawing.Size(130, 25)
    SlopeLimiterControl_C1.TabIndex = 399
    ' 
    ' TabHighspeedConfiguartion
    ' 
    TabHighspeedConfiguartion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
    TabHighspeedConfiguartion.Controls.Add(MuxControl_SendingHS_USI3_Dw)
    TabHighspeedConfiguartion.Controls.Add(MuxControl_SendingHS_USI3_Up)
    TabHighspeedConfiguartion.Controls.Add(MuxControl_SendingHS_USI1_Dw)
    TabHighspeedConfiguartion.Controls.Add(MuxControl_HighspeedInput_B)
    TabHighspeedConfiguartion.Controls.Add(MuxControl_HighspeedOutputADC_B)
    TabHighspeedConfiguartion.Controls.Add(MuxControl_HighspeedOutputADC_A)
    TabHighspeedConfiguartion.Controls.Add(MuxControl_SendingHS_USI1_Up)
    TabHighspeedConfiguartion.Controls.Add(MuxControl_HighspeedInput_A)
    TabHighspeedConfiguartion.Controls.Add(btn_WrHS_Param)
    TabHighspeedConfiguartion.Controls.Add(Label107)
    TabHighspeedConfiguartion.Controls.Add(lbl_HS_DataConnectionSetting)
    TabHighspeedConfiguartion.Controls.Add(Label196)
    TabHighspeedConfiguartion.Controls.Add(btn_DefineHS_DummyModuleUSI3)
    TabHighspeedConfiguartion.Controls.Add(lbl_ADC_SendingHS_B)
    TabHighspeedConfiguartion.Controls.Add(lbl_SendingHighSpeedData)
    TabHighspeedConfiguartion.Controls.Add(Label103)
    TabHighspeedConfiguartion.Controls.Add(Label85)
    TabHighspeedConfiguartion.Controls.Add(lbl_ReceivedHighSpeedData)
    TabHighspeedConfiguartion.Controls.Add(lbl_USIHighSpeedChCfg)
    TabHighspeedConfiguartion.Controls.Add(btn_SendingHS_USI1)
    TabHighspeedConfiguartion.Controls.Add(Label91)
    TabHighspeedConfiguartion.Controls.Add(Label90)
    TabHighspeedConfiguartion.Controls.Add(Label89)
    TabHighspeedConfiguartion.Controls.Add(Label71)
    TabHighspeedConfiguartion.Controls.Add(Label59)
    TabHighspeedConfiguartion.Controls.Add(Label88)
    TabHighspeedConfiguartion.Controls.Add(Label87)
    TabHighspeedConfiguartion.Controls.Add(Label86)
    TabHighspeedConfiguartion.Controls.Add(Label70)
    TabHighspeedConfiguartion.Controls.Add(Label60)
    TabHighspeedConfiguartion.Controls.Add(btn_SendingHS_USI3)
    TabHighspeedConfiguartion.Controls.Add(Label69)
    TabHighspeedConfiguartion.Controls.Add(Label61)
    TabHighspeedConfiguartion.Controls.Add(Label68)
    TabHighspeedConfiguartion.Controls.Add(Label62)
    TabHighspeedConfiguartion.Controls.Add(Label67)
    TabHighspeedConfiguartion.Controls.Add(Label84)
    TabHighspeedConfiguartion.Controls.Add(Label66)
    TabHighspeedConfiguartion.Controls.Add(Label64)
    TabHighspeedConfiguartion.Controls.Add(Label65)
    TabHighspeedConfiguartion.Controls.Add(lbl_ADC_SendingHS_A)
    TabHighspeedConfiguartion.Controls.Add(lbl_SendingHS_USI3_dw)
    TabHighspeedConfiguartion.Controls.Add(lbl_SendingHS_USI3_up)
    TabHighspeedConfiguartion.Controls.Add(lbl_SendingHS_USI1_dw)
    TabHighspeedConfiguartion.Controls.Add(lbl_SendingHS_USI1_up)
    TabHighspeedConfiguartion.Controls.Add(lbl_IncomingHS_B)
    TabHighspeedConfiguartion.Controls.Add(lbl_IncomingHS_A)
    TabHighspeedConfiguartion.Controls.Add(Label98)
    TabHighspeedConfiguartion.Location = New System.Drawing.Point(4, 22)
    TabHighspeedConfiguartion.Name = "TabHighspeedConfiguartion"
    TabHighspeedConfiguartion.Size = New System.Drawing.Size(1252, 601)
    TabHighspeedConfiguartion.TabIndex = 3
    TabHighspeedConfiguartion.Text = "USI Highspeed Configuration"
    ' 
    ' MuxControl_HighspeedInput_A
    ' 
    MuxControl_HighspeedInput_A.Location = New System.Drawing.Point(31, 248)
    MuxControl_HighspeedInput_A.Name = "MuxControl_HighspeedInput_A"
    MuxControl_HighspeedInput_A.pbExpandControlButtonVisible = False
    MuxControl_HighspeedInput_A.pbInvertedOutputCheckBoxVisible = False
    MuxControl_HighspeedInput_A.pbUserChangedControlSettings = False
    MuxControl_HighspeedInput_A.piControlLargeWidth = 190
    MuxControl_HighspeedInput_A.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_HighspeedInput_A.psControlName = "Multiplexer"
    MuxControl_HighspeedInput_A.Size = New System.Drawing.Size(190, 25)
    MuxControl_HighspeedInput_A.TabIndex = 319
    ' 
    ' MuxControl_SendingHS_USI1_Up
    ' 
    MuxControl_SendingHS_USI1_Up.Location = New System.Drawing.Point(859, 171)
    MuxControl_SendingHS_USI1_Up.Name = "MuxControl_SendingHS_USI1_Up"
    MuxControl_SendingHS_USI1_Up.pbExpandControlButtonVisible = False
    MuxControl_SendingHS_USI1_Up.pbInvertedOutputCheckBoxVisible = False
    MuxControl_SendingHS_USI1_Up.pbUserChangedControlSettings = False
    MuxControl_SendingHS_USI1_Up.piControlLargeWidth = 190
    MuxControl_SendingHS_USI1_Up.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_SendingHS_USI1_Up.psControlName = "Multiplexer"
    MuxControl_SendingHS_USI1_Up.Size = New System.Drawing.Size(190, 25)
    MuxControl_SendingHS_USI1_Up.TabIndex = 320
    ' 
    ' MuxControl_HighspeedOutputADC_A
    ' 
    MuxControl_HighspeedOutputADC_A.Location = New System.Drawing.Point(636, 171)
    MuxControl_HighspeedOutputADC_A.Name = "MuxControl_HighspeedOutputADC_A"
    MuxControl_HighspeedOutputADC_A.pbExpandControlButtonVisible = False
    MuxControl_HighspeedOutputADC_A.pbInvertedOutputCheckBoxVisible = False
    MuxControl_HighspeedOutputADC_A.pbUserChangedControlSettings = False
    MuxControl_HighspeedOutputADC_A.piControlLargeWidth = 190
    MuxControl_HighspeedOutputADC_A.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_HighspeedOutputADC_A.psControlName = "Multiplexer"
    MuxControl_HighspeedOutputADC_A.Size = New System.Drawing.Size(190, 25)
    MuxControl_HighspeedOutputADC_A.TabIndex = 322
    ' 
    ' MuxControl_HighspeedOutputADC_B
    ' 
    MuxControl_HighspeedOutputADC_B.Location = New System.Drawing.Point(636, 214)
    MuxControl_HighspeedOutputADC_B.Name = "MuxControl_HighspeedOutputADC_B"
    MuxControl_HighspeedOutputADC_B.pbExpandControlButtonVisible = False
    MuxControl_HighspeedOutputADC_B.pbInvertedOutputCheckBoxVisible = False
    MuxControl_HighspeedOutputADC_B.pbUserChangedControlSettings = False
    MuxControl_HighspeedOutputADC_B.piControlLargeWidth = 190
    MuxControl_HighspeedOutputADC_B.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_HighspeedOutputADC_B.psControlName = "Multiplexer"
    MuxControl_HighspeedOutputADC_B.Size = New System.Drawing.Size(190, 25)
    MuxControl_HighspeedOutputADC_B.TabIndex = 321
    ' 
    ' MuxControl_HighspeedInput_B
    ' 
    MuxControl_HighspeedInput_B.Location = New System.Drawing.Point(31, 289)
    MuxControl_HighspeedInput_B.Name = "MuxControl_HighspeedInput_B"
    MuxControl_HighspeedInput_B.pbExpandControlButtonVisible = False
    MuxControl_HighspeedInput_B.pbInvertedOutputCheckBoxVisible = False
    MuxControl_HighspeedInput_B.pbUserChangedControlSettings = False
    MuxControl_HighspeedInput_B.piControlLargeWidth = 190
    MuxControl_HighspeedInput_B.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_HighspeedInput_B.psControlName = "Multiplexer"
    MuxControl_HighspeedInput_B.Size = New System.Drawing.Size(190, 25)
    MuxControl_HighspeedInput_B.TabIndex = 328
    ' 
    ' MuxControl_SendingHS_USI1_Dw
    ' 
    MuxControl_SendingHS_USI1_Dw.Location = New System.Drawing.Point(859, 214)
    MuxControl_SendingHS_USI1_Dw.Name = "MuxControl_SendingHS_USI1_Dw"
    MuxControl_SendingHS_USI1_Dw.pbExpandControlButtonVisible = False
    MuxControl_SendingHS_USI1_Dw.pbInvertedOutputCheckBoxVisible = False
    MuxControl_SendingHS_USI1_Dw.pbUserChangedControlSettings = False
    MuxControl_SendingHS_USI1_Dw.piControlLargeWidth = 190
    MuxControl_SendingHS_USI1_Dw.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_SendingHS_USI1_Dw.psControlName = "Multiplexer"
    MuxControl_SendingHS_USI1_Dw.Size = New System.Drawing.Size(190, 25)
    MuxControl_SendingHS_USI1_Dw.TabIndex = 327
    ' 
    ' MuxControl_SendingHS_USI3_Up
    ' 
    MuxControl_SendingHS_USI3_Up.Location = New System.Drawing.Point(859, 255)
    MuxControl_SendingHS_USI3_Up.Name = "MuxControl_SendingHS_USI3_Up"
    MuxControl_SendingHS_USI3_Up.pbExpandControlButtonVisible = False
    MuxControl_SendingHS_USI3_Up.pbInvertedOutputCheckBoxVisible = False
    MuxControl_SendingHS_USI3_Up.pbUserChangedControlSettings = False
    MuxControl_SendingHS_USI3_Up.piControlLargeWidth = 190
    MuxControl_SendingHS_USI3_Up.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_SendingHS_USI3_Up.psControlName = "Multiplexer"
    MuxControl_SendingHS_USI3_Up.Size = New System.Drawing.Size(190, 25)
    MuxControl_SendingHS_USI3_Up.TabIndex = 325
    ' 
    ' MuxControl_SendingHS_USI3_Dw
    ' 
    MuxControl_SendingHS_USI3_Dw.Location = New System.Drawing.Point(859, 300)
    MuxControl_SendingHS_USI3_Dw.Name = "MuxControl_SendingHS_USI3_Dw"
    MuxControl_SendingHS_USI3_Dw.pbExpandControlButtonVisible = False
    MuxControl_SendingHS_USI3_Dw.pbInvertedOutputCheckBoxVisible = False
    MuxControl_SendingHS_USI3_Dw.pbUserChangedControlSettings = False
    MuxControl_SendingHS_USI3_Dw.piControlLargeWidth = 190
    MuxControl_SendingHS_USI3_Dw.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControl_SendingHS_USI3_Dw.psControlName = "Multiplexer"
    MuxControl_SendingHS_USI3_Dw.Size = New System.Drawing.Size(190, 25)
    MuxControl_SendingHS_USI3_Dw.TabIndex = 324
    ' 
    ' btn_WrHS_Param
    ' 
    btn_WrHS_Param.Location = New System.Drawing.Point(565, 524)
    btn_WrHS_Param.Name = "btn_WrHS_Param"
    btn_WrHS_Param.Size = New System.Drawing.Size(123, 46)
    btn_WrHS_Param.TabIndex = 580
    btn_WrHS_Param.Text = "Write HS param"
    btn_WrHS_Param.UseVisualStyleBackColor = True
    ' 
    ' Label107
    ' 
    Label107.BackColor = System.Drawing.Color.Black
    Label107.Enabled = False
    Label107.Location = New System.Drawing.Point(626, 20)
    Label107.Name = "Label107"
    Label107.Size = New System.Drawing.Size(1, 550)
    Label107.TabIndex = 578
    Label107.Text = "Label33"
    ' 
    ' lbl_HS_DataConnectionSetting
    ' 
    lbl_HS_DataConnectionSetting.AutoSize = True
    lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(28, 105)
    lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
    lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
    lbl_HS_DataConnectionSetting.TabIndex = 577
    lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & vbCrLf & "the HighSpeed data channel to the USI number"
    ' 
    ' Label196
    ' 
    Label196.BackColor = System.Drawing.Color.Black
    Label196.Enabled = False
    Label196.Location = New System.Drawing.Point(11, 162)
    Label196.Name = "Label196"
    Label196.Size = New System.Drawing.Size(591, 1)
    Label196.TabIndex = 576
    Label196.Text = "Label60"
    ' 
    ' btn_DefineHS_DummyModuleUSI3
    ' 
    btn_DefineHS_DummyModuleUSI3.Location = New System.Drawing.Point(278, 105)
    btn_DefineHS_DummyModuleUSI3.Name = "btn_DefineHS_DummyModuleUSI3"
    btn_DefineHS_DummyModuleUSI3.Size = New System.Drawing.Size(88, 34)
    btn_DefineHS_DummyModuleUSI3.TabIndex = 575
    btn_DefineHS_DummyModuleUSI3.Text = "Slave USI 3" & vbCrLf & "HS Connection"
    btn_DefineHS_DummyModuleUSI3.UseVisualStyleBackColor = True
    ' 
    ' lbl_ADC_SendingHS_B
    ' 
    lbl_ADC_SendingHS_B.AutoSize = True
    lbl_ADC_SendingHS_B.Location = New System.Drawing.Point(640, 201)
    lbl_ADC_SendingHS_B.Name = "lbl_ADC_SendingHS_B"
    lbl_ADC_SendingHS_B.Size = New System.Drawing.Size(92, 13)
    lbl_ADC_SendingHS_B.TabIndex = 557
    lbl_ADC_SendingHS_B.Text = "ADC Multiplexer B"
    ' 
    ' lbl_SendingHighSpeedData
    ' 
    lbl_SendingHighSpeedData.AutoSize = True
    lbl_SendingHighSpeedData.Location = New System.Drawing.Point(633, 105)
    lbl_SendingHighSpeedData.Name = "lbl_SendingHighSpeedData"
    lbl_SendingHighSpeedData.Size = New System.Drawing.Size(219, 39)
    lbl_SendingHighSpeedData.TabIndex = 556
    lbl_SendingHighSpeedData.Text = "Below is defined which intenal data should " & vbCrLf & "be connected to which outgoing HighSpeed " & vbCrLf & ChrW(&H200B) & ChrW(&H200B) & "channel (USI Slave 1 or 3). "
    ' 
    ' Label103
    ' 
    Label103.BackColor = System.Drawing.Color.Black
    Label103.Enabled = False
    Label103.Location = New System.Drawing.Point(215, 301)
    Label103.Name = "Label103"
    Label103.Size = New System.Drawing.Size(35, 2)
    Label103.TabIndex = 553
    Label103.Text = "Label60"
    ' 
    ' Label85
    ' 
    Label85.BackColor = System.Drawing.Color.Black
    Label85.Enabled = False
    Label85.Location = New System.Drawing.Point(215, 261)
    Label85.Name = "Label85"
    Label85.Size = New System.Drawing.Size(35, 2)
    Label85.TabIndex = 551
    Label85.Text = "Label60"
    ' 
    ' lbl_ReceivedHighSpeedData
    ' 
    lbl_ReceivedHighSpeedData.AutoSize = True
    lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(28, 182)
    lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
    lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
    lbl_ReceivedHighSpeedData.TabIndex = 550
    lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & ChrW(&H200B) & ChrW(&H200B) & "data" & vbCrLf & "should be connected to which internal HighSpeed " & vbCrLf & ChrW(&H200B) & ChrW(&H200B) & "channel (A-B). "
    ' 
    ' lbl_USIHighSpeedChCfg
    ' 
    lbl_USIHighSpeedChCfg.AutoSize = True
    lbl_USIHighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(3, 23)
    lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
    lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(432, 25)
    lbl_USIHighSpeedChCfg.TabIndex = 517
    lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
    ' 
    ' btn_SendingHS_USI1
    ' 
    btn_SendingHS_USI1.Enabled = False
    btn_SendingHS_USI1.Location = New System.Drawing.Point(1073, 191)
    btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
    btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
    btn_SendingHS_USI1.TabIndex = 390
    btn_SendingHS_USI1.Text = "Slave USI 1"
    btn_SendingHS_USI1.UseVisualStyleBackColor = True
    ' 
    ' Label91
    ' 
    Label91.BackColor = System.Drawing.Color.Black
    Label91.Enabled = False
    Label91.Location = New System.Drawing.Point(839, 178)
    Label91.Name = "Label91"
    Label91.Size = New System.Drawing.Size(6, 6)
    Label91.TabIndex = 374
    Label91.Text = "Label91"
    ' 
    ' Label90
    ' 
    Label90.BackColor = System.Drawing.Color.Black
    Label90.Enabled = False
    Label90.Location = New System.Drawing.Point(839, 262)
    Label90.Name = "Label90"
    Label90.Size = New System.Drawing.Size(6, 6)
    Label90.TabIndex = 373
    Label90.Text = "Label90"
    ' 
    ' Label89
    ' 
    Label89.BackColor = System.Drawing.Color.Black
    Label89.Enabled = False
    Label89.Location = New System.Drawing.Point(839, 222)
    Label89.Name = "Label89"
    Label89.Size = New System.Drawing.Size(6, 6)
    Label89.TabIndex = 372
    Label89.Text = "Label89"
    ' 
    ' Label71
    ' 
    Label71.BackColor = System.Drawing.Color.Black
    Label71.Enabled = False
    Label71.Location = New System.Drawing.Point(1044, 311)
    Label71.Name = "Label71"
    Label71.Size = New System.Drawing.Size(10, 2)
    Label71.TabIndex = 368
    Label71.Text = "Label59"
    ' 
    ' Label59
    ' 
    Label59.BackColor = System.Drawing.Color.Black
    Label59.Enabled = False
    Label59.Location = New System.Drawing.Point(1045, 226)
    Label59.Name = "Label59"
    Label59.Size = New System.Drawing.Size(10, 2)
    Label59.TabIndex = 370
    Label59.Text = "Label59"
    ' 
    ' Label88
    ' 
    Label88.BackColor = System.Drawing.Color.Black
    Label88.Enabled = False
    Label88.Location = New System.Drawing.Point(841, 311)
    Label88.Name = "Label88"
    Label88.Size = New System.Drawing.Size(20, 2)
    Label88.TabIndex = 362
    Label88.Text = "Label60"
    ' 
    ' Label87
    ' 
    Label87.BackColor = System.Drawing.Color.Black
    Label87.Enabled = False
    Label87.Location = New System.Drawing.Point(841, 264)
    Label87.Name = "Label87"
    Label87.Size = New System.Drawing.Size(20, 2)
    Label87.TabIndex = 363
    Label87.Text = "Label60"
    ' 
    ' Label86
    ' 
    Label86.BackColor = System.Drawing.Color.Black
    Label86.Enabled = False
    Label86.Location = New System.Drawing.Point(822, 224)
    Label86.Name = "Label86"
    Label86.Size = New System.Drawing.Size(40, 2)
    Label86.TabIndex = 360
    Label86.Text = "Label60"
    ' 
    ' Label70
    ' 
    Label70.BackColor = System.Drawing.Color.Black
    Label70.Enabled = False
    Label70.Location = New System.Drawing.Point(1043, 266)
    Label70.Name = "Label70"
    Label70.Size = New System.Drawing.Size(10, 2)
    Label70.TabIndex = 367
    Label70.Text = "Label60"
    ' 
    ' Label60
    ' 
    Label60.BackColor = System.Drawing.Color.Black
    Label60.Enabled = False
    Label60.Location = New System.Drawing.Point(1044, 181)
    Label60.Name = "Label60"
    Label60.Size = New System.Drawing.Size(10, 2)
    Label60.TabIndex = 365
    Label60.Text = "Label60"
    ' 
    ' btn_SendingHS_USI3
    ' 
    btn_SendingHS_USI3.Enabled = False
    btn_SendingHS_USI3.Location = New System.Drawing.Point(1073, 277)
    btn_SendingHS_USI3.Name = "btn_SendingHS_USI3"
    btn_SendingHS_USI3.Size = New System.Drawing.Size(130, 25)
    btn_SendingHS_USI3.TabIndex = 356
    btn_SendingHS_USI3.Text = "Slave USI 3"
    btn_SendingHS_USI3.UseVisualStyleBackColor = True
    ' 
    ' Label69
    ' 
    Label69.BackColor = System.Drawing.Color.Black
    Label69.Enabled = False
    Label69.Location = New System.Drawing.Point(1052, 294)
    Label69.Name = "Label69"
    Label69.Size = New System.Drawing.Size(2, 17)
    Label69.TabIndex = 354
    Label69.Text = "Label36"
    ' 
    ' Label61
    ' 
    Label61.BackColor = System.Drawing.Color.Black
    Label61.Enabled = False
    Label61.Location = New System.Drawing.Point(1053, 209)
    Label61.Name = "Label61"
    Label61.Size = New System.Drawing.Size(2, 17)
    Label61.TabIndex = 352
    Label61.Text = "Label36"
    ' 
    ' Label68
    ' 
    Label68.BackColor = System.Drawing.Color.Black
    Label68.Enabled = False
    Label68.Location = New System.Drawing.Point(1052, 294)
    Label68.Name = "Label68"
    Label68.Size = New System.Drawing.Size(20, 2)
    Label68.TabIndex = 348
    Label68.Text = "Label37"
    ' 
    ' Label62
    ' 
    Label62.BackColor = System.Drawing.Color.Black
    Label62.Enabled = False
    Label62.Location = New System.Drawing.Point(1053, 209)
    Label62.Name = "Label62"
    Label62.Size = New System.Drawing.Size(20, 2)
    Label62.TabIndex = 350
    Label62.Text = "Label37"
    ' 
    ' Label67
    ' 
    Label67.BackColor = System.Drawing.Color.Black
    Label67.Enabled = False
    Label67.Location = New System.Drawing.Point(1052, 266)
    Label67.Name = "Label67"
    Label67.Size = New System.Drawing.Size(2, 19)
    Label67.TabIndex = 344
    Label67.Text = "Label33"
    ' 
    ' Label84
    ' 
    Label84.BackColor = System.Drawing.Color.Black
    Label84.Enabled = False
    Label84.Location = New System.Drawing.Point(841, 182)
    Label84.Name = "Label84"
    Label84.Size = New System.Drawing.Size(2, 129)
    Label84.TabIndex = 347
    Label84.Text = "Label33"
    ' 
    ' Label66
    ' 
    Label66.BackColor = System.Drawing.Color.Black
    Label66.Enabled = False
    Label66.Location = New System.Drawing.Point(1052, 283)
    Label66.Name = "Label66"
    Label66.Size = New System.Drawing.Size(20, 2)
    Label66.TabIndex = 339
    Label66.Text = "Label34"
    ' 
    ' Label64
    ' 
    Label64.BackColor = System.Drawing.Color.Black
    Label64.Enabled = False
    Label64.Location = New System.Drawing.Point(1053, 181)
    Label64.Name = "Label64"
    Label64.Size = New System.Drawing.Size(2, 19)
    Label64.TabIndex = 345
    Label64.Text = "Label33"
    ' 
    ' Label65
    ' 
    Label65.BackColor = System.Drawing.Color.Black
    Label65.Enabled = False
    Label65.Location = New System.Drawing.Point(1053, 198)
    Label65.Name = "Label65"
    Label65.Size = New System.Drawing.Size(20, 2)
    Label65.TabIndex = 342
    Label65.Text = "Label34"
    ' 
    ' lbl_ADC_SendingHS_A
    ' 
    lbl_ADC_SendingHS_A.AutoSize = True
    lbl_ADC_SendingHS_A.Location = New System.Drawing.Point(640, 155)
    lbl_ADC_SendingHS_A.Name = "lbl_ADC_SendingHS_A"
    lbl_ADC_SendingHS_A.Size = New System.Drawing.Size(92, 13)
    lbl_ADC_SendingHS_A.TabIndex = 316
    lbl_ADC_SendingHS_A.Text = "ADC Multiplexer A"
    ' 
    ' lbl_SendingHS_USI3_dw
    ' 
    lbl_SendingHS_USI3_dw.AutoSize = True
    lbl_SendingHS_USI3_dw.Location = New System.Drawing.Point(863, 283)
    lbl_SendingHS_USI3_dw.Name = "lbl_SendingHS_USI3_dw"
    lbl_SendingHS_USI3_dw.Size = New System.Drawing.Size(158, 13)
    lbl_SendingHS_USI3_dw.TabIndex = 318
    lbl_SendingHS_USI3_dw.Text = "Highspeed Outputmux Lowword"
    ' 
    ' lbl_SendingHS_USI3_up
    ' 
    lbl_SendingHS_USI3_up.AutoSize = True
    lbl_SendingHS_USI3_up.Location = New System.Drawing.Point(863, 239)
    lbl_SendingHS_USI3_up.Name = "lbl_SendingHS_USI3_up"
    lbl_SendingHS_USI3_up.Size = New System.Drawing.Size(160, 13)
    lbl_SendingHS_USI3_up.TabIndex = 317
    lbl_SendingHS_USI3_up.Text = "Highspeed Outputmux Highword"
    ' 
    ' lbl_SendingHS_USI1_dw
    ' 
    lbl_SendingHS_USI1_dw.AutoSize = True
    lbl_SendingHS_USI1_dw.Location = New System.Drawing.Point(863, 198)
    lbl_SendingHS_USI1_dw.Name = "lbl_SendingHS_USI1_dw"
    lbl_SendingHS_USI1_dw.Size = New System.Drawing.Size(158, 13)
    lbl_SendingHS_USI1_dw.TabIndex = 315
    lbl_SendingHS_USI1_dw.Text = "Highspeed Outputmux Lowword"
    ' 
    ' lbl_SendingHS_USI1_up
    ' 
    lbl_SendingHS_USI1_up.AutoSize = True
    lbl_SendingHS_USI1_up.Location = New System.Drawing.Point(863, 155)
    lbl_SendingHS_USI1_up.Name = "lbl_SendingHS_USI1_up"
    lbl_SendingHS_USI1_up.Size = New System.Drawing.Size(160, 13)
    lbl_SendingHS_USI1_up.TabIndex = 309
    lbl_SendingHS_USI1_up.Text = "Highspeed Outputmux Highword"
    ' 
    ' lbl_IncomingHS_B
    ' 
    lbl_IncomingHS_B.AutoSize = True
    lbl_IncomingHS_B.Location = New System.Drawing.Point(249, 296)
    lbl_IncomingHS_B.Name = "lbl_IncomingHS_B"
    lbl_IncomingHS_B.Size = New System.Drawing.Size(95, 13)
    lbl_IncomingHS_B.TabIndex = 312
    lbl_IncomingHS_B.Text = "Highspeed Input B"
    ' 
    ' lbl_IncomingHS_A
    ' 
    lbl_IncomingHS_A.AutoSize = True
    lbl_IncomingHS_A.Location = New System.Drawing.Point(249, 255)
    lbl_IncomingHS_A.Name = "lbl_IncomingHS_A"
    lbl_IncomingHS_A.Size = New System.Drawing.Size(95, 13)
    lbl_IncomingHS_A.TabIndex = 310
    lbl_IncomingHS_A.Text = "Highspeed Input A"
    ' 
    ' Label98
    ' 
    Label98.BackColor = System.Drawing.Color.Black
    Label98.Enabled = False
    Label98.Location = New System.Drawing.Point(821, 180)
    Label98.Name = "Label98"
    Label98.Size = New System.Drawing.Size(40, 2)
    Label98.TabIndex = 378
    Label98.Text = "Label60"
    ' 
    ' TabModuleConfiguration
    ' 
    TabModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
    TabModuleConfiguration.Controls.Add(MuxControlDAC3)
    TabModuleConfiguration.Controls.Add(MuxControlDAC2)
    TabModuleConfiguration.Controls.Add(MuxControlDAC1)
    TabModuleConfiguration.Controls.Add(MuxControlDAC4)
    TabModuleConfiguration.Controls.Add(btn_SetDACConfiguartion)
    TabModuleConfiguration.Controls.Add(lbl_DAC_Conf)
    TabModuleConfiguration.Controls.Add(lbl_DAC_Gain)
    TabModuleConfiguration.Controls.Add(lbl_DACOffset)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Gain_4)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Gain_3)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Gain_1)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Gain_2)
    TabModuleConfiguration.Controls.Add(Label180)
    TabModuleConfiguration.Controls.Add(Label181)
    TabModuleConfiguration.Controls.Add(Label182)
    TabModuleConfiguration.Controls.Add(Label183)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Offset_4)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Offset_3)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Offset_1)
    TabModuleConfiguration.Controls.Add(tbo_DAC_Offset_2)
    TabModuleConfiguration.Location = New System.Drawing.Point(4, 22)
    TabModuleConfiguration.Name = "TabModuleConfiguration"
    TabModuleConfiguration.Size = New System.Drawing.Size(1252, 601)
    TabModuleConfiguration.TabIndex = 4
    TabModuleConfiguration.Text = "Module Configuration"
    ' 
    ' MuxControlDAC4
    ' 
    MuxControlDAC4.Location = New System.Drawing.Point(28, 130)
    MuxControlDAC4.Name = "MuxControlDAC4"
    MuxControlDAC4.pbExpandControlButtonVisible = False
    MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
    MuxControlDAC4.pbUserChangedControlSettings = False
    MuxControlDAC4.piControlLargeWidth = 190
    MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControlDAC4.psControlName = "Multiplexer"
    MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
    MuxControlDAC4.TabIndex = 312
    ' 
    ' MuxControlDAC1
    ' 
    MuxControlDAC1.Location = New System.Drawing.Point(28, 59)
    MuxControlDAC1.Name = "MuxControlDAC1"
    MuxControlDAC1.pbExpandControlButtonVisible = False
    MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
    MuxControlDAC1.pbUserChangedControlSettings = False
    MuxControlDAC1.piControlLargeWidth = 190
    MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControlDAC1.psControlName = "Multiplexer"
    MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
    MuxControlDAC1.TabIndex = 309
    ' 
    ' MuxControlDAC2
    ' 
    MuxControlDAC2.Location = New System.Drawing.Point(28, 83)
    MuxControlDAC2.Name = "MuxControlDAC2"
    MuxControlDAC2.pbExpandControlButtonVisible = False
    MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
    MuxControlDAC2.pbUserChangedControlSettings = False
    MuxControlDAC2.piControlLargeWidth = 190
    MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControlDAC2.psControlName = "Multiplexer"
    MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
    MuxControlDAC2.TabIndex = 310
    ' 
    ' MuxControlDAC3
    ' 
    MuxControlDAC3.Location = New System.Drawing.Point(28, 107)
    MuxControlDAC3.Name = "MuxControlDAC3"
    MuxControlDAC3.pbExpandControlButtonVisible = False
    MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
    MuxControlDAC3.pbUserChangedControlSettings = False
    MuxControlDAC3.piControlLargeWidth = 190
    MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
    MuxControlDAC3.psControlName = "Multiplexer"
    MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
    MuxControlDAC3.TabIndex = 311
    ' 
    ' btn_SetDACConfiguartion
    ' 
    btn_SetDACConfiguartion.BackColor = System.Drawing.Color.WhiteSmoke
    btn_SetDACConfiguartion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    btn_SetDACConfiguartion.Location = New System.Drawing.Point(28, 171)
    btn_SetDACConfiguartion.Name = "btn_SetDACConfiguartion"
    btn_SetDACConfiguartion.Size = New System.Drawing.Size(190, 41)
    btn_SetDACConfiguartion.TabIndex = 314
    btn_SetDACConfiguartion.Text = "Write DAC configuration into module RAM"
    btn_SetDACConfiguartion.UseVisualStyleBackColor = True
    ' 
    ' lbl_DAC_Conf
    ' 
    lbl_DAC_Conf.AutoSize = True
    lbl_DAC_Conf.Location = New System.Drawing.Point(25, 33)
    lbl_DAC_Conf.Name = "lbl_DAC_Conf"
    lbl_DAC_Conf.Size = New System.Drawing.Size(94, 13)
    lbl_DAC_Conf.TabIndex = 313
    lbl_DAC_Conf.Text = "DAC Configuration"
    ' 
    ' lbl_DAC_Gain
    ' 
    lbl_DAC_Gain.Location = New System.Drawing.Point(284, 48)
    lbl_DAC_Gain.Name = "lbl_DAC_Gain"
    lbl_DAC_Gain.Size = New System.Drawing.Size(52, 13)
    lbl_DAC_Gain.TabIndex = 305
    lbl_DAC_Gain.Text = "Gain"
    ' 
    ' lbl_DACOffset
    ' 
    lbl_DACOffset.Location = New System.Drawing.Point(226, 48)
    lbl_DACOffset.Name = "lbl_DACOffset"
    lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
    lbl_DACOffset.TabIndex = 307
    lbl_DACOffset.Text = "Offset"
    ' 
    ' tbo_DAC_Gain_4
    ' 
    tbo_DAC_Gain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Gain_4.Location = New System.Drawing.Point(284, 136)
    tbo_DAC_Gain_4.Name = "tbo_DAC_Gain_4"
    tbo_DAC_Gain_4.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Gain_4.TabIndex = 304
    tbo_DAC_Gain_4.Text = "1"
    tbo_DAC_Gain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' tbo_DAC_Gain_3
    ' 
    tbo_DAC_Gain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Gain_3.Location = New System.Drawing.Point(284, 112)
    tbo_DAC_Gain_3.Name = "tbo_DAC_Gain_3"
    tbo_DAC_Gain_3.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Gain_3.TabIndex = 303
    tbo_DAC_Gain_3.Text = "1"
    tbo_DAC_Gain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' tbo_DAC_Gain_1
    ' 
    tbo_DAC_Gain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Gain_1.Location = New System.Drawing.Point(284, 64)
    tbo_DAC_Gain_1.Name = "tbo_DAC_Gain_1"
    tbo_DAC_Gain_1.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Gain_1.TabIndex = 301
    tbo_DAC_Gain_1.Text = "1"
    tbo_DAC_Gain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' tbo_DAC_Gain_2
    ' 
    tbo_DAC_Gain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Gain_2.Location = New System.Drawing.Point(284, 88)
    tbo_DAC_Gain_2.Name = "tbo_DAC_Gain_2"
    tbo_DAC_Gain_2.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Gain_2.TabIndex = 302
    tbo_DAC_Gain_2.Text = "1"
    tbo_DAC_Gain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' Label180
    ' 
    Label180.AutoSize = True
    Label180.Location = New System.Drawing.Point(342, 91)
    Label180.Name = "Label180"
    Label180.Size = New System.Drawing.Size(14, 13)
    Label180.TabIndex = 300
    Label180.Text = "V"
    ' 
    ' Label181
    ' 
    Label181.AutoSize = True
    Label181.Location = New System.Drawing.Point(342, 116)
    Label181.Name = "Label181"
    Label181.Size = New System.Drawing.Size(14, 13)
    Label181.TabIndex = 299
    Label181.Text = "V"
    ' 
    ' Label182
    ' 
    Label182.AutoSize = True
    Label182.Location = New System.Drawing.Point(342, 141)
    Label182.Name = "Label182"
    Label182.Size = New System.Drawing.Size(14, 13)
    Label182.TabIndex = 298
    Label182.Text = "V"
    ' 
    ' Label183
    ' 
    Label183.AutoSize = True
    Label183.Location = New System.Drawing.Point(342, 67)
    Label183.Name = "Label183"
    Label183.Size = New System.Drawing.Size(14, 13)
    Label183.TabIndex = 297
    Label183.Text = "V"
    ' 
    ' tbo_DAC_Offset_4
    ' 
    tbo_DAC_Offset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Offset_4.Location = New System.Drawing.Point(226, 136)
    tbo_DAC_Offset_4.Name = "tbo_DAC_Offset_4"
    tbo_DAC_Offset_4.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Offset_4.TabIndex = 296
    tbo_DAC_Offset_4.Text = "0"
    tbo_DAC_Offset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' tbo_DAC_Offset_3
    ' 
    tbo_DAC_Offset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Offset_3.Location = New System.Drawing.Point(226, 112)
    tbo_DAC_Offset_3.Name = "tbo_DAC_Offset_3"
    tbo_DAC_Offset_3.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Offset_3.TabIndex = 295
    tbo_DAC_Offset_3.Text = "0"
    tbo_DAC_Offset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' tbo_DAC_Offset_1
    ' 
    tbo_DAC_Offset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Offset_1.Location = New System.Drawing.Point(226, 64)
    tbo_DAC_Offset_1.Name = "tbo_DAC_Offset_1"
    tbo_DAC_Offset_1.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Offset_1.TabIndex = 293
    tbo_DAC_Offset_1.Text = "0"
    tbo_DAC_Offset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' tbo_DAC_Offset_2
    ' 
    tbo_DAC_Offset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    tbo_DAC_Offset_2.Location = New System.Drawing.Point(226, 88)
    tbo_DAC_Offset_2.Name = "tbo_DAC_Offset_2"
    tbo_DAC_Offset_2.Size = New System.Drawing.Size(52, 20)
    tbo_DAC_Offset_2.TabIndex = 294
    tbo_DAC_Offset_2.Text = "0"
    tbo_DAC_Offset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    ' 
    ' frm_TS1MU1PortA_7_1
    ' 
    AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
    AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
    ClientSize = New System.Drawing.Size(1284, 638)
    Controls.Add(Tab_Control_Select)
    Name = "frm_TS1MU1PortA_7_1"
    ShowInTaskbar = False
    Text = "TS1_MU1 Module"
    Tab_Control_Select.ResumeLayout(False)
    TabEnvironmentData.ResumeLayout(False)
    TabEnvironmentData.PerformLayout()
    DirectCast(pbx_CardLayout, System.ComponentModel.ISupportInitialize).EndInit()
    TabInterlockConfiguration.ResumeLayout(False)
    TabControllerConfiguration.ResumeLayout(False)
    TabControllerConfiguration.PerformLayout()
    TabHighspeedConfiguartion.ResumeLayout(False)
    TabHighspeedConfiguartion.PerformLayout()
    TabModuleConfiguration.ResumeLayout(False)
    TabModuleConfiguration.PerformLayout()
    ResumeLayout(False)
    End Sub

End Class
End Namespace
