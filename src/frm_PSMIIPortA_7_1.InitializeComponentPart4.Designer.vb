Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.MuxControlLimitController1.Location = New System.Drawing.Point(330, 234)
        Me.MuxControlLimitController1.Name = "MuxControlLimitController1"
        Me.MuxControlLimitController1.pbExpandControlButtonVisible = False
        Me.MuxControlLimitController1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlLimitController1.pbUserChangedControlSettings = False
        Me.MuxControlLimitController1.piControlLargeWidth = 190
        Me.MuxControlLimitController1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlLimitController1.psControlName = "Multiplexer"
        Me.MuxControlLimitController1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlLimitController1.TabIndex = 304
        '
        'PwmControl_PF
        '
        Me.PwmControl_PF.Location = New System.Drawing.Point(849, 357)
        Me.PwmControl_PF.Name = "PwmControl_PF"
        Me.PwmControl_PF.pbHighPresicionModeActive = False
        Me.PwmControl_PF.pbModeEnable = True
        Me.PwmControl_PF.pbUserChangedControlSettings = False
        Me.PwmControl_PF.pdIGBTGateOffResistorV1V4 = 0.0R
        Me.PwmControl_PF.pdIGBTGateOffResistorV5 = 0.0R
        Me.PwmControl_PF.pdIGBTGateOffResistorV6 = 0.0R
        Me.PwmControl_PF.pdIGBTGateOnResistorV1V4 = 0.0R
        Me.PwmControl_PF.pdIGBTGateOnResistorV5 = 0.0R
        Me.PwmControl_PF.pdIGBTGateOnResistorV6 = 0.0R
        Me.PwmControl_PF.pdIGBTResistorMaxValue = 100.0R
        Me.PwmControl_PF.pdMaxVoltValue = 11.0R
        Me.PwmControl_PF.pdMinVoltValue = -11.0R
        Me.PwmControl_PF.pdOutputFrequency = 20.0R
        Me.PwmControl_PF.pdUoControllerBlockValue = 0.0R
        Me.PwmControl_PF.pdUoMaxValue = 10.0R
        Me.PwmControl_PF.pdUoMinValue = -10.0R
        Me.PwmControl_PF.pdV5OnThreshold = 0.0R
        Me.PwmControl_PF.pdV6OnThreshold = 0.0R
        Me.PwmControl_PF.piBlockModeSelectedIndex = 0
        Me.PwmControl_PF.piDeadtimeV1V4SelectedIndex = 0
        Me.PwmControl_PF.piDeadtimeV5SelectedIndex = 0
        Me.PwmControl_PF.piDeadtimeV6SelectedIndex = 0
        Me.PwmControl_PF.piModeSelectedIndex = 0
        Me.PwmControl_PF.piV5V6BlocktimeSelectedIndex = 0
        Me.PwmControl_PF.psControlName = "PWM 1"
        Me.PwmControl_PF.psDeadtimeV1V4SelectedItem = "0,5µSec"
        Me.PwmControl_PF.Size = New System.Drawing.Size(180, 25)
        Me.PwmControl_PF.TabIndex = 405
        '
        'PilotControllerControl1
        '
        Me.PilotControllerControl1.Location = New System.Drawing.Point(330, 179)
        Me.PilotControllerControl1.Name = "PilotControllerControl1"
        Me.PilotControllerControl1.pbUserChangedControlSettings = False
        Me.PilotControllerControl1.pdMaxVoltValue = 11.0R
        Me.PilotControllerControl1.pdMinVoltValue = -11.0R
        Me.PilotControllerControl1.pdP1Value = 1.0R
        Me.PilotControllerControl1.pdUoMaxValue = 10.0R
        Me.PilotControllerControl1.pdUoMinValue = -10.0R
        Me.PilotControllerControl1.piPulseTimeA = 0
        Me.PilotControllerControl1.piPulseTimeB = 0
        Me.PilotControllerControl1.piPulseTimeC = 0
        Me.PilotControllerControl1.piPulseTimeD = 0
        Me.PilotControllerControl1.psControlName = "Pilot controller"
        Me.PilotControllerControl1.Size = New System.Drawing.Size(170, 25)
        Me.PilotControllerControl1.TabIndex = 288
        '
        'Adder2Controller5Control
        '
        Me.Adder2Controller5Control.Location = New System.Drawing.Point(705, 438)
        Me.Adder2Controller5Control.Name = "Adder2Controller5Control"
        Me.Adder2Controller5Control.pbUserChangedControlSettings = False
        Me.Adder2Controller5Control.pdMaxVoltValue = 11.0R
        Me.Adder2Controller5Control.pdMinVoltValue = -11.0R
        Me.Adder2Controller5Control.pdUoMaxValue = 10.0R
        Me.Adder2Controller5Control.pdUoMinValue = -10.0R
        Me.Adder2Controller5Control.psControlName = "Adder"
        Me.Adder2Controller5Control.psMaxValueLabelText = "Max. value"
        Me.Adder2Controller5Control.psMinValueLabelText = "Min. value"
        Me.Adder2Controller5Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder2Controller5Control.TabIndex = 420
        '
        'Adder1Controller5Control
        '
        Me.Adder1Controller5Control.Location = New System.Drawing.Point(705, 356)
        Me.Adder1Controller5Control.Name = "Adder1Controller5Control"
        Me.Adder1Controller5Control.pbUserChangedControlSettings = False
        Me.Adder1Controller5Control.pdMaxVoltValue = 11.0R
        Me.Adder1Controller5Control.pdMinVoltValue = -11.0R
        Me.Adder1Controller5Control.pdUoMaxValue = 10.0R
        Me.Adder1Controller5Control.pdUoMinValue = -10.0R
        Me.Adder1Controller5Control.psControlName = "Adder"
        Me.Adder1Controller5Control.psMaxValueLabelText = "Max. value"
        Me.Adder1Controller5Control.psMinValueLabelText = "Min. value"
        Me.Adder1Controller5Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder1Controller5Control.TabIndex = 409
        '
        'AdderControl2
        '
        Me.AdderControl2.Location = New System.Drawing.Point(982, 137)
        Me.AdderControl2.Name = "AdderControl2"
        Me.AdderControl2.pbUserChangedControlSettings = False
        Me.AdderControl2.pdMaxVoltValue = 11.0R
        Me.AdderControl2.pdMinVoltValue = -11.0R
        Me.AdderControl2.pdUoMaxValue = 10.0R
        Me.AdderControl2.pdUoMinValue = -10.0R
        Me.AdderControl2.psControlName = "Adder"
        Me.AdderControl2.psMaxValueLabelText = "Max. value"
        Me.AdderControl2.psMinValueLabelText = "Min. value"
        Me.AdderControl2.Size = New System.Drawing.Size(130, 25)
        Me.AdderControl2.TabIndex = 215
        '
        'AdderControl1
        '
        Me.AdderControl1.Location = New System.Drawing.Point(673, 111)
        Me.AdderControl1.Name = "AdderControl1"
        Me.AdderControl1.pbUserChangedControlSettings = False
        Me.AdderControl1.pdMaxVoltValue = 11.0R
        Me.AdderControl1.pdMinVoltValue = -11.0R
        Me.AdderControl1.pdUoMaxValue = 10.0R
        Me.AdderControl1.pdUoMinValue = -10.0R
        Me.AdderControl1.psControlName = "Adder"
        Me.AdderControl1.psMaxValueLabelText = "Max. value"
        Me.AdderControl1.psMinValueLabelText = "Min. value"
        Me.AdderControl1.Size = New System.Drawing.Size(130, 25)
        Me.AdderControl1.TabIndex = 178
        '
        'PiControllerControl5
        '
        Me.PiControllerControl5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl5.Location = New System.Drawing.Point(330, 278)
        Me.PiControllerControl5.Name = "PiControllerControl5"
        Me.PiControllerControl5.pbIPartDisableComparatorActive = True
        Me.PiControllerControl5.pbP2PartComparatorActive = True
        Me.PiControllerControl5.pbStaticValueOutActive = True
        Me.PiControllerControl5.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl5.pbUserChangedControlSettings = False
        Me.PiControllerControl5.pdMaxVoltValue = 11.0R
        Me.PiControllerControl5.pdMinVoltValue = -11.0R
        Me.PiControllerControl5.pdUoMaxValue = 10.0R
        Me.PiControllerControl5.pdUoMinValue = -10.0R
        Me.PiControllerControl5.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl5.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl5.psControlName = Nothing
        Me.PiControllerControl5.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl5.TabIndex = 415
        '
        'LimitControllerControl1
        '
        Me.LimitControllerControl1.Location = New System.Drawing.Point(479, 234)
        Me.LimitControllerControl1.Name = "LimitControllerControl1"
        Me.LimitControllerControl1.pbUserChangedControlSettings = False
        Me.LimitControllerControl1.pdMaxVoltValue = 11.0R
        Me.LimitControllerControl1.pdMinVoltValue = -11.0R
        Me.LimitControllerControl1.pdUoMaxValue = 10.0R
        Me.LimitControllerControl1.pdUoMinValue = -10.0R
        Me.LimitControllerControl1.psControlName = ""
        Me.LimitControllerControl1.Size = New System.Drawing.Size(170, 25)
        Me.LimitControllerControl1.TabIndex = 287
        '
        'DifferenceMultiplierController5
        '
        Me.DifferenceMultiplierController5.Location = New System.Drawing.Point(205, 351)
        Me.DifferenceMultiplierController5.Name = "DifferenceMultiplierController5"
        Me.DifferenceMultiplierController5.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController5.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController5.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController5.psControlName = "Multiplier"
        Me.DifferenceMultiplierController5.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController5.TabIndex = 429
        '
        'PiControllerControl1
        '
        Me.PiControllerControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl1.Location = New System.Drawing.Point(329, 24)
        Me.PiControllerControl1.Name = "PiControllerControl1"
        Me.PiControllerControl1.pbIPartDisableComparatorActive = True
        Me.PiControllerControl1.pbP2PartComparatorActive = True
        Me.PiControllerControl1.pbStaticValueOutActive = True
        Me.PiControllerControl1.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl1.pbUserChangedControlSettings = False
        Me.PiControllerControl1.pdMaxVoltValue = 11.0R
        Me.PiControllerControl1.pdMinVoltValue = -11.0R
        Me.PiControllerControl1.pdUoMaxValue = 10.0R
        Me.PiControllerControl1.pdUoMinValue = -10.0R
        Me.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl1.psControlName = Nothing
        Me.PiControllerControl1.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl1.TabIndex = 204
        '
        'DifferenceMultiplierControl1
        '
        Me.DifferenceMultiplierControl1.Location = New System.Drawing.Point(203, 84)
        Me.DifferenceMultiplierControl1.Name = "DifferenceMultiplierControl1"
        Me.DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl1.TabIndex = 139
        '
        'DifferenceMultiplierControl3
        '
        Me.DifferenceMultiplierControl3.Location = New System.Drawing.Point(204, 502)
        Me.DifferenceMultiplierControl3.Name = "DifferenceMultiplierControl3"
        Me.DifferenceMultiplierControl3.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl3.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl3.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl3.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl3.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl3.TabIndex = 308
        '
        'PiControllerControl3
        '
        Me.PiControllerControl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl3.Location = New System.Drawing.Point(330, 442)
        Me.PiControllerControl3.Name = "PiControllerControl3"
        Me.PiControllerControl3.pbIPartDisableComparatorActive = True
        Me.PiControllerControl3.pbP2PartComparatorActive = True
        Me.PiControllerControl3.pbStaticValueOutActive = True
        Me.PiControllerControl3.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl3.pbUserChangedControlSettings = False
        Me.PiControllerControl3.pdMaxVoltValue = 11.0R
        Me.PiControllerControl3.pdMinVoltValue = -11.0R
        Me.PiControllerControl3.pdUoMaxValue = 10.0R
        Me.PiControllerControl3.pdUoMinValue = -10.0R
        Me.PiControllerControl3.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl3.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl3.psControlName = Nothing
        Me.PiControllerControl3.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl3.TabIndex = 312
        '
        'TabHighspeedConfiguartion
        '
        Me.TabHighspeedConfiguartion.AutoScroll = True
        Me.TabHighspeedConfiguartion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_WrHS_Param)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label229)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label228)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_DefineHS_DummyModuleUSI3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label107)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label106)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label219)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label111)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ReceivedHighSpeedData)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label152)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label153)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label154)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label155)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label156)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label157)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label158)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label159)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label160)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label161)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label162)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label163)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Master2Slave_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Master2Slave_USI5)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label164)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label165)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label166)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label167)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label168)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label169)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label170)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label171)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label172)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label173)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label174)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label175)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label109)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label108)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label176)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label105)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label104)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label103)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label102)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label92)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label93)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label94)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label95)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label96)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label97)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label98)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label99)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label91)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label90)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label89)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label83)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label71)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label82)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label59)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label88)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label87)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label86)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label85)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label81)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label70)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label80)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label60)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Slave2Master_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Slave2Master_USI5)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label79)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label69)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label78)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label61)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label77)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label68)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label76)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label75)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label62)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label67)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label74)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label84)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label73)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label66)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label72)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label64)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label65)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label145)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label144)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label143)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label58)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label101)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label100)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label142)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label141)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label140)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label57)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label138)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label139)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label137)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label56)
        Me.TabHighspeedConfiguartion.Location = New System.Drawing.Point(4, 22)
        Me.TabHighspeedConfiguartion.Name = "TabHighspeedConfiguartion"
        Me.TabHighspeedConfiguartion.Size = New System.Drawing.Size(1263, 587)
        Me.TabHighspeedConfiguartion.TabIndex = 3
        Me.TabHighspeedConfiguartion.Text = "USI HighSpeed configuration"
        '
        'btn_WrHS_Param
        '
        Me.btn_WrHS_Param.Location = New System.Drawing.Point(554, 532)
        Me.btn_WrHS_Param.Name = "btn_WrHS_Param"
        Me.btn_WrHS_Param.Size = New System.Drawing.Size(123, 46)
        Me.btn_WrHS_Param.TabIndex = 581
        Me.btn_WrHS_Param.Text = "Write HS param"
        Me.btn_WrHS_Param.UseVisualStyleBackColor = True
        '
        'Label229
        '
        Me.Label229.BackColor = System.Drawing.Color.Black
        Me.Label229.Enabled = False
        Me.Label229.Location = New System.Drawing.Point(9, 318)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(591, 1)
        Me.Label229.TabIndex = 578
        Me.Label229.Text = "Label60"
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(26, 48)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 577
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the H" & _
    "ighSpeed data channel to the USI number"
        '
        'Label228
        '
        Me.Label228.BackColor = System.Drawing.Color.Black
        Me.Label228.Enabled = False
        Me.Label228.Location = New System.Drawing.Point(9, 103)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(591, 1)
        Me.Label228.TabIndex = 576
        Me.Label228.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI3
        '
        Me.btn_DefineHS_DummyModuleUSI3.Location = New System.Drawing.Point(276, 48)
        Me.btn_DefineHS_DummyModuleUSI3.Name = "btn_DefineHS_DummyModuleUSI3"
        Me.btn_DefineHS_DummyModuleUSI3.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI3.TabIndex = 575
        Me.btn_DefineHS_DummyModuleUSI3.Text = "Slave USI 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI3.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(615, 23)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 550)
        Me.Label107.TabIndex = 550
        Me.Label107.Text = "Label33"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(26, 326)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(219, 39)
        Me.Label106.TabIndex = 549
        Me.Label106.Text = "Below is defined which intenal data should " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be connected to w" & _
    "hich outgoing HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (USI Slave 1 or 3). "
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(658, 39)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(428, 26)
        Me.Label219.TabIndex = 549
        Me.Label219.Text = "Below is defined which internal data should be send over High Speed from this mo" & _
    "dule to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another one which is connected over X10 as a SLAVE module."
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(652, 274)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(428, 26)
        Me.Label111.TabIndex = 549
        Me.Label111.Text = "Below is defined which internal data should be send over High Speed from this mo" & _
    "dule to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another one which is connected over X37 as a MASTER module."
        '
        'lbl_ReceivedHighSpeedData
        '
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(26, 113)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 549
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "should be " & _
    "connected to which internal HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (A-D). "
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.Color.Black
        Me.Label152.Enabled = False
        Me.Label152.Location = New System.Drawing.Point(846, 99)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(40, 2)
        Me.Label152.TabIndex = 548
        Me.Label152.Text = "Label60"
        '
        'Label153
        '
        Me.Label153.BackColor = System.Drawing.Color.Black
        Me.Label153.Enabled = False
        Me.Label153.Location = New System.Drawing.Point(864, 97)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(6, 6)
        Me.Label153.TabIndex = 547
        Me.Label153.Text = "Label153"
        '
        'Label154
        '
        Me.Label154.BackColor = System.Drawing.Color.Black
        Me.Label154.Enabled = False
        Me.Label154.Location = New System.Drawing.Point(864, 181)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(6, 6)
        Me.Label154.TabIndex = 546
        Me.Label154.Text = "Label154"
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.Black
        Me.Label155.Enabled = False
        Me.Label155.Location = New System.Drawing.Point(864, 141)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(6, 6)
        Me.Label155.TabIndex = 545
        Me.Label155.Text = "Label155"
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.Black
        Me.Label156.Enabled = False
        Me.Label156.Location = New System.Drawing.Point(866, 230)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(20, 2)
        Me.Label156.TabIndex = 544
        Me.Label156.Text = "Label60"
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.Black
        Me.Label157.Enabled = False
        Me.Label157.Location = New System.Drawing.Point(866, 183)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(20, 2)
        Me.Label157.TabIndex = 542
        Me.Label157.Text = "Label60"
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.Black
        Me.Label158.Enabled = False
        Me.Label158.Location = New System.Drawing.Point(847, 143)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(40, 2)
        Me.Label158.TabIndex = 543
        Me.Label158.Text = "Label60"
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.Black
        Me.Label159.Enabled = False
        Me.Label159.Location = New System.Drawing.Point(866, 100)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(2, 130)
        Me.Label159.TabIndex = 541
        Me.Label159.Text = "Label33"
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.Black
        Me.Label160.Enabled = False
        Me.Label160.Location = New System.Drawing.Point(1069, 230)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(10, 2)
        Me.Label160.TabIndex = 539
        Me.Label160.Text = "Label59"
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.Black
        Me.Label161.Enabled = False
        Me.Label161.Location = New System.Drawing.Point(1070, 145)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(10, 2)
        Me.Label161.TabIndex = 540
        Me.Label161.Text = "Label59"
        '
        'Label162
        '
        Me.Label162.BackColor = System.Drawing.Color.Black
        Me.Label162.Enabled = False
        Me.Label162.Location = New System.Drawing.Point(1068, 185)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(10, 2)
        Me.Label162.TabIndex = 538
        Me.Label162.Text = "Label60"
        '
        'Label163
        '
        Me.Label163.BackColor = System.Drawing.Color.Black
        Me.Label163.Enabled = False
        Me.Label163.Location = New System.Drawing.Point(1069, 100)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(10, 2)
        Me.Label163.TabIndex = 537
        Me.Label163.Text = "Label60"
        '
        'btn_SendingHS_B2B_Master2Slave_USI6
        '
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Location = New System.Drawing.Point(1098, 195)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Name = "btn_SendingHS_B2B_Master2Slave_USI6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.TabIndex = 535
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Text = "Master to Slave USI 6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_B2B_Master2Slave_USI5
        '
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Location = New System.Drawing.Point(1098, 111)
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Name = "btn_SendingHS_B2B_Master2Slave_USI5"
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Master2Slave_USI5.TabIndex = 536
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Text = "Master to Slave USI 5"
        Me.btn_SendingHS_B2B_Master2Slave_USI5.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.BackColor = System.Drawing.Color.Black
        Me.Label164.Enabled = False
        Me.Label164.Location = New System.Drawing.Point(1077, 213)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(2, 17)
        Me.Label164.TabIndex = 533
        Me.Label164.Text = "Label36"
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.Black
        Me.Label165.Enabled = False
        Me.Label165.Location = New System.Drawing.Point(1078, 128)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(2, 17)
        Me.Label165.TabIndex = 534
        Me.Label165.Text = "Label36"
        '
        'Label166
        '
        Me.Label166.BackColor = System.Drawing.Color.Black
        Me.Label166.Enabled = False
        Me.Label166.Location = New System.Drawing.Point(1077, 213)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(20, 2)
        Me.Label166.TabIndex = 531
        Me.Label166.Text = "Label37"
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.Black
        Me.Label167.Enabled = False
        Me.Label167.Location = New System.Drawing.Point(1078, 128)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(20, 2)
        Me.Label167.TabIndex = 532
        Me.Label167.Text = "Label37"
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.Black
        Me.Label168.Enabled = False
        Me.Label168.Location = New System.Drawing.Point(1077, 185)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(2, 19)
        Me.Label168.TabIndex = 529
        Me.Label168.Text = "Label33"
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.Black
        Me.Label169.Enabled = False
        Me.Label169.Location = New System.Drawing.Point(1077, 202)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(20, 2)
        Me.Label169.TabIndex = 527
        Me.Label169.Text = "Label34"
        '
        'Label170
        '
        Me.Label170.BackColor = System.Drawing.Color.Black
        Me.Label170.Enabled = False
        Me.Label170.Location = New System.Drawing.Point(1078, 100)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(2, 19)
        Me.Label170.TabIndex = 530
        Me.Label170.Text = "Label33"
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.Black
        Me.Label171.Enabled = False
        Me.Label171.Location = New System.Drawing.Point(1078, 117)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(20, 2)
        Me.Label171.TabIndex = 528
        Me.Label171.Text = "Label34"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(888, 201)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(164, 13)
        Me.Label172.TabIndex = 517
        Me.Label172.Text = "Board to board output lower word"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(888, 157)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(166, 13)
        Me.Label173.TabIndex = 519
        Me.Label173.Text = "Board to board output upper word"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(888, 117)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(164, 13)
        Me.Label174.TabIndex = 518
        Me.Label174.Text = "Board to board output lower word"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(888, 73)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(166, 13)
        Me.Label175.TabIndex = 520
        Me.Label175.Text = "Board to board output upper word"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(1132, 395)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(53, 25)
        Me.Label109.TabIndex = 516
        Me.Label109.Text = "X37"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(1132, 157)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(53, 25)
        Me.Label108.TabIndex = 516
        Me.Label108.Text = "X10"
        '
        'lbl_USIHighSpeedConfiguration_BoradToBoardConnection
        '
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.AutoSize = True
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Location = New System.Drawing.Point(656, 4)
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Name = "lbl_USIHighSpeedConfiguration_BoradToBoardConnection"
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Size = New System.Drawing.Size(334, 25)
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.TabIndex = 516
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Text = "Board to board USI connection"
        '
        'lbl_USIHighSpeedConfiguration_ClassicUSIConnection
        '
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.AutoSize = True
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Location = New System.Drawing.Point(24, 4)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Name = "lbl_USIHighSpeedConfiguration_ClassicUSIConnection"
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Size = New System.Drawing.Size(456, 25)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.TabIndex = 516
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Text = "Classic USI connection lower row (Slaves)"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(670, 73)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(81, 13)
        Me.Label176.TabIndex = 516
        Me.Label176.Text = "ADC multiplexer"
        '
        'btn_SendingHS_USI1
        '
        Me.btn_SendingHS_USI1.Enabled = False
        Me.btn_SendingHS_USI1.Location = New System.Drawing.Point(465, 412)
        Me.btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
        Me.btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI1.TabIndex = 510
        Me.btn_SendingHS_USI1.Text = "Slave USI 1"
        Me.btn_SendingHS_USI1.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Black
        Me.Label105.Enabled = False
        Me.Label105.Location = New System.Drawing.Point(846, 337)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(40, 2)
        Me.Label105.TabIndex = 509
        Me.Label105.Text = "Label60"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Black
        Me.Label104.Enabled = False
        Me.Label104.Location = New System.Drawing.Point(215, 294)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(35, 2)
        Me.Label104.TabIndex = 508
        Me.Label104.Text = "Label60"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(215, 254)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 506
        Me.Label103.Text = "Label60"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Black
        Me.Label102.Enabled = False
        Me.Label102.Location = New System.Drawing.Point(215, 214)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(35, 2)
        Me.Label102.TabIndex = 504
        Me.Label102.Text = "Label60"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Black
        Me.Label92.Enabled = False
        Me.Label92.Location = New System.Drawing.Point(864, 335)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(6, 6)
        Me.Label92.TabIndex = 502
        Me.Label92.Text = "Label92"
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Black
        Me.Label93.Enabled = False
        Me.Label93.Location = New System.Drawing.Point(864, 419)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(6, 6)
        Me.Label93.TabIndex = 501
        Me.Label93.Text = "Label93"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Black
        Me.Label94.Enabled = False
        Me.Label94.Location = New System.Drawing.Point(864, 379)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(6, 6)
        Me.Label94.TabIndex = 500
        Me.Label94.Text = "Label94"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Black
        Me.Label95.Enabled = False
        Me.Label95.Location = New System.Drawing.Point(866, 468)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(20, 2)
        Me.Label95.TabIndex = 499
        Me.Label95.Text = "Label60"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Black
        Me.Label96.Enabled = False
        Me.Label96.Location = New System.Drawing.Point(866, 421)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 2)
        Me.Label96.TabIndex = 496
        Me.Label96.Text = "Label60"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Black
        Me.Label97.Enabled = False
        Me.Label97.Location = New System.Drawing.Point(847, 381)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(40, 2)
        Me.Label97.TabIndex = 497
        Me.Label97.Text = "Label60"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(213, 401)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 498
        Me.Label98.Text = "Label60"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Black
        Me.Label99.Enabled = False
        Me.Label99.Location = New System.Drawing.Point(866, 338)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(2, 130)
        Me.Label99.TabIndex = 495
        Me.Label99.Text = "Label33"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(231, 399)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 494
        Me.Label91.Text = "Label91"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(231, 483)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(6, 6)
        Me.Label90.TabIndex = 493
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(231, 443)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 492
        Me.Label89.Text = "Label89"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Black
        Me.Label83.Enabled = False
        Me.Label83.Location = New System.Drawing.Point(1069, 468)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(10, 2)
        Me.Label83.TabIndex = 489
        Me.Label83.Text = "Label59"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(436, 532)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(10, 2)
        Me.Label71.TabIndex = 488
        Me.Label71.Text = "Label59"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Black
        Me.Label82.Enabled = False
        Me.Label82.Location = New System.Drawing.Point(1070, 383)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(10, 2)
        Me.Label82.TabIndex = 491
        Me.Label82.Text = "Label59"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(437, 447)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 2)
        Me.Label59.TabIndex = 490
        Me.Label59.Text = "Label59"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Black
        Me.Label88.Enabled = False
        Me.Label88.Location = New System.Drawing.Point(233, 532)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 2)
        Me.Label88.TabIndex = 482
        Me.Label88.Text = "Label60"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(233, 485)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 483
        Me.Label87.Text = "Label60"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(214, 445)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 480
        Me.Label86.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(215, 174)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 481
        Me.Label85.Text = "Label60"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Black
        Me.Label81.Enabled = False
        Me.Label81.Location = New System.Drawing.Point(1068, 423)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(10, 2)
        Me.Label81.TabIndex = 486
        Me.Label81.Text = "Label60"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Black
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(435, 487)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(10, 2)
        Me.Label70.TabIndex = 487
        Me.Label70.Text = "Label60"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Black
        Me.Label80.Enabled = False
        Me.Label80.Location = New System.Drawing.Point(1069, 338)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(10, 2)
        Me.Label80.TabIndex = 484
        Me.Label80.Text = "Label60"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(436, 402)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 2)
        Me.Label60.TabIndex = 485
        Me.Label60.Text = "Label60"
        '
        'btn_SendingHS_B2B_Slave2Master_USI6
        '
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Location = New System.Drawing.Point(1098, 433)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Name = "btn_SendingHS_B2B_Slave2Master_USI6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.TabIndex = 477
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Text = "Slave to Master USI 6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_USI3
        '
        Me.btn_SendingHS_USI3.Enabled = False
        Me.btn_SendingHS_USI3.Location = New System.Drawing.Point(465, 498)
        Me.btn_SendingHS_USI3.Name = "btn_SendingHS_USI3"
        Me.btn_SendingHS_USI3.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI3.TabIndex = 476
        Me.btn_SendingHS_USI3.Text = "Slave USI 3"
        Me.btn_SendingHS_USI3.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_B2B_Slave2Master_USI5
        '
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Location = New System.Drawing.Point(1098, 349)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Name = "btn_SendingHS_B2B_Slave2Master_USI5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.TabIndex = 479
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Text = "Slave to Master USI 5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(1077, 451)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 17)
        Me.Label79.TabIndex = 473
        Me.Label79.Text = "Label36"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(444, 515)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 17)
        Me.Label69.TabIndex = 474
        Me.Label69.Text = "Label36"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Black
        Me.Label78.Enabled = False
        Me.Label78.Location = New System.Drawing.Point(1078, 366)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(2, 17)
        Me.Label78.TabIndex = 475
        Me.Label78.Text = "Label36"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(445, 430)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 472
        Me.Label61.Text = "Label36"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Black
        Me.Label77.Enabled = False
        Me.Label77.Location = New System.Drawing.Point(1077, 451)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(20, 2)
        Me.Label77.TabIndex = 469
        Me.Label77.Text = "Label37"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(444, 515)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 2)
        Me.Label68.TabIndex = 468
        Me.Label68.Text = "Label37"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Black
        Me.Label76.Enabled = False
        Me.Label76.Location = New System.Drawing.Point(1078, 366)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(20, 2)
        Me.Label76.TabIndex = 471
        Me.Label76.Text = "Label37"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Black
        Me.Label75.Enabled = False
        Me.Label75.Location = New System.Drawing.Point(1077, 423)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(2, 19)
        Me.Label75.TabIndex = 463
        Me.Label75.Text = "Label33"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(445, 430)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 470
        Me.Label62.Text = "Label37"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(444, 487)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 19)
        Me.Label67.TabIndex = 464
        Me.Label67.Text = "Label33"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Black
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(1077, 440)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(20, 2)
        Me.Label74.TabIndex = 460
        Me.Label74.Text = "Label34"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Enabled = False
        Me.Label84.Location = New System.Drawing.Point(233, 403)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(2, 129)
        Me.Label84.TabIndex = 467
        Me.Label84.Text = "Label33"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Black
        Me.Label73.Enabled = False
        Me.Label73.Location = New System.Drawing.Point(1078, 338)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(2, 19)
        Me.Label73.TabIndex = 466
        Me.Label73.Text = "Label33"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(444, 504)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 2)
        Me.Label66.TabIndex = 459
        Me.Label66.Text = "Label34"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Black
        Me.Label72.Enabled = False
        Me.Label72.Location = New System.Drawing.Point(1078, 355)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(20, 2)
        Me.Label72.TabIndex = 461
        Me.Label72.Text = "Label34"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(445, 402)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 465
        Me.Label64.Text = "Label33"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(445, 419)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 462
        Me.Label65.Text = "Label34"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(888, 439)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(164, 13)
        Me.Label145.TabIndex = 449
        Me.Label145.Text = "Board to board output lower word"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(888, 395)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(166, 13)
        Me.Label144.TabIndex = 451
        Me.Label144.Text = "Board to board output upper word"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(888, 355)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(164, 13)
        Me.Label143.TabIndex = 450
        Me.Label143.Text = "Board to board output lower word"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(888, 311)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(166, 13)
        Me.Label58.TabIndex = 452
        Me.Label58.Text = "Board to board output upper word"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(670, 311)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(81, 13)
        Me.Label101.TabIndex = 434
        Me.Label101.Text = "ADC multiplexer"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(36, 376)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(81, 13)
        Me.Label100.TabIndex = 436
        Me.Label100.Text = "ADC multiplexer"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(255, 504)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(158, 13)
        Me.Label142.TabIndex = 438
        Me.Label142.Text = "Highspeed Outputmux Lowword"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(255, 460)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(160, 13)
        Me.Label141.TabIndex = 437
        Me.Label141.Text = "Highspeed Outputmux Highword"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(255, 419)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(158, 13)
        Me.Label140.TabIndex = 435
        Me.Label140.Text = "Highspeed Outputmux Lowword"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(255, 376)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(160, 13)
        Me.Label57.TabIndex = 429
        Me.Label57.Text = "Highspeed Outputmux Highword"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(248, 288)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(97, 13)
        Me.Label138.TabIndex = 431
        Me.Label138.Text = "HighSpeed input D"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(248, 248)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(96, 13)
    End Sub

End Class
End Namespace
