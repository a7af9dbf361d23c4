Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 2)
        Me.Label35.TabIndex = 184
        Me.Label35.Text = "Label35"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(666, 127)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(9, 2)
        Me.Label37.TabIndex = 182
        Me.Label37.Text = "Label37"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(658, 95)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 2)
        Me.Label32.TabIndex = 181
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(666, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 20)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(666, 117)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(9, 2)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Label34"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(146, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 2)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Label16"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(802, 122)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 2)
        Me.Label63.TabIndex = 166
        Me.Label63.Text = "Label63"
        '
        'Label211
        '
        Me.Label211.BackColor = System.Drawing.Color.Black
        Me.Label211.Enabled = False
        Me.Label211.Location = New System.Drawing.Point(834, 368)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(16, 2)
        Me.Label211.TabIndex = 437
        Me.Label211.Text = "Label211"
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
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl1)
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
        'HighspeedInputMuxControl1
        '
        Me.HighspeedInputMuxControl1.Location = New System.Drawing.Point(273, 170)
        Me.HighspeedInputMuxControl1.Name = "HighspeedInputMuxControl1"
        Me.HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl1.TabIndex = 439
        '
        'HighspeedOutputMuxControl1
        '
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(254, 399)
        Me.HighspeedOutputMuxControl1.Name = "HighspeedOutputMuxControl1"
        Me.HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl1.TabIndex = 440
        '
        'HighSpeedReturnChannelPreMuxOut1
        '
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(31, 399)
        Me.HighSpeedReturnChannelPreMuxOut1.Name = "HighSpeedReturnChannelPreMuxOut1"
        Me.HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut1.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut1.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut1.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut1.TabIndex = 442
        '
        'HighSpeedReturnChannelPreMuxOut2
        '
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(31, 442)
        Me.HighSpeedReturnChannelPreMuxOut2.Name = "HighSpeedReturnChannelPreMuxOut2"
        Me.HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut2.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut2.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut2.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut2.TabIndex = 441
        '
        'HighspeedInputMuxControl2
        '
        Me.HighspeedInputMuxControl2.Location = New System.Drawing.Point(273, 210)
        Me.HighspeedInputMuxControl2.Name = "HighspeedInputMuxControl2"
        Me.HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl2.TabIndex = 448
        '
        'HighspeedOutputMuxControl2
        '
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(254, 442)
        Me.HighspeedOutputMuxControl2.Name = "HighspeedOutputMuxControl2"
        Me.HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl2.TabIndex = 447
        '
        'HighspeedInputMuxControl3
        '
        Me.HighspeedInputMuxControl3.Location = New System.Drawing.Point(273, 250)
        Me.HighspeedInputMuxControl3.Name = "HighspeedInputMuxControl3"
        Me.HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl3.TabIndex = 446
        '
        'HighspeedOutputMuxControl3
        '
        Me.HighspeedOutputMuxControl3.Location = New System.Drawing.Point(254, 483)
        Me.HighspeedOutputMuxControl3.Name = "HighspeedOutputMuxControl3"
        Me.HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl3.TabIndex = 445
        '
        'HighspeedInputMuxControl4
        '
        Me.HighspeedInputMuxControl4.Location = New System.Drawing.Point(273, 290)
        Me.HighspeedInputMuxControl4.Name = "HighspeedInputMuxControl4"
        Me.HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl4.TabIndex = 443
        '
        'HighspeedOutputMuxControl4
        '
        Me.HighspeedOutputMuxControl4.Location = New System.Drawing.Point(254, 528)
        Me.HighspeedOutputMuxControl4.Name = "HighspeedOutputMuxControl4"
        Me.HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl4.TabIndex = 444
        '
        'BtB_SlaveToMasterMuxControl1
        '
        Me.BtB_SlaveToMasterMuxControl1.Location = New System.Drawing.Point(887, 334)
        Me.BtB_SlaveToMasterMuxControl1.Name = "BtB_SlaveToMasterMuxControl1"
        Me.BtB_SlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl1.TabIndex = 454
        '
        'BtB_ADCSlaveToMasterMuxControl1
        '
        Me.BtB_ADCSlaveToMasterMuxControl1.Location = New System.Drawing.Point(664, 334)
        Me.BtB_ADCSlaveToMasterMuxControl1.Name = "BtB_ADCSlaveToMasterMuxControl1"
        Me.BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl1.TabIndex = 453
        '
        'BtB_ADCSlaveToMasterMuxControl2
        '
        Me.BtB_ADCSlaveToMasterMuxControl2.Location = New System.Drawing.Point(664, 377)
        Me.BtB_ADCSlaveToMasterMuxControl2.Name = "BtB_ADCSlaveToMasterMuxControl2"
        Me.BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl2.TabIndex = 455
        '
        'BtB_SlaveToMasterMuxControl2
        '
        Me.BtB_SlaveToMasterMuxControl2.Location = New System.Drawing.Point(887, 377)
        Me.BtB_SlaveToMasterMuxControl2.Name = "BtB_SlaveToMasterMuxControl2"
        Me.BtB_SlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl2.TabIndex = 458
        '
        'BtB_SlaveToMasterMuxControl3
        '
        Me.BtB_SlaveToMasterMuxControl3.Location = New System.Drawing.Point(887, 418)
        Me.BtB_SlaveToMasterMuxControl3.Name = "BtB_SlaveToMasterMuxControl3"
        Me.BtB_SlaveToMasterMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl3.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl3.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl3.TabIndex = 457
        '
        'BtB_SlaveToMasterMuxControl4
        '
        Me.BtB_SlaveToMasterMuxControl4.Location = New System.Drawing.Point(887, 463)
        Me.BtB_SlaveToMasterMuxControl4.Name = "BtB_SlaveToMasterMuxControl4"
        Me.BtB_SlaveToMasterMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl4.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl4.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl4.TabIndex = 456
        '
        'BtB_MasterToSlaveMuxControl1
        '
        Me.BtB_MasterToSlaveMuxControl1.Location = New System.Drawing.Point(887, 96)
        Me.BtB_MasterToSlaveMuxControl1.Name = "BtB_MasterToSlaveMuxControl1"
        Me.BtB_MasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl1.TabIndex = 522
        '
        'BtB_ADCMasterToSlaveMuxControl1
        '
        Me.BtB_ADCMasterToSlaveMuxControl1.Location = New System.Drawing.Point(664, 96)
        Me.BtB_ADCMasterToSlaveMuxControl1.Name = "BtB_ADCMasterToSlaveMuxControl1"
        Me.BtB_ADCMasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl1.TabIndex = 521
        '
        'BtB_ADCMasterToSlaveMuxControl2
        '
        Me.BtB_ADCMasterToSlaveMuxControl2.Location = New System.Drawing.Point(664, 139)
        Me.BtB_ADCMasterToSlaveMuxControl2.Name = "BtB_ADCMasterToSlaveMuxControl2"
        Me.BtB_ADCMasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl2.TabIndex = 523
        '
        'BtB_MasterToSlaveMuxControl2
        '
        Me.BtB_MasterToSlaveMuxControl2.Location = New System.Drawing.Point(887, 139)
        Me.BtB_MasterToSlaveMuxControl2.Name = "BtB_MasterToSlaveMuxControl2"
        Me.BtB_MasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl2.TabIndex = 526
        '
        'BtB_MasterToSlaveMuxControl3
        '
        Me.BtB_MasterToSlaveMuxControl3.Location = New System.Drawing.Point(887, 180)
        Me.BtB_MasterToSlaveMuxControl3.Name = "BtB_MasterToSlaveMuxControl3"
        Me.BtB_MasterToSlaveMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl3.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl3.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl3.TabIndex = 525
        '
        'BtB_MasterToSlaveMuxControl4
        '
        Me.BtB_MasterToSlaveMuxControl4.Location = New System.Drawing.Point(887, 225)
        Me.BtB_MasterToSlaveMuxControl4.Name = "BtB_MasterToSlaveMuxControl4"
        Me.BtB_MasterToSlaveMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl4.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl4.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl4.TabIndex = 524
        '
        'btn_WrHS_Param
        '
        Me.btn_WrHS_Param.Location = New System.Drawing.Point(554, 536)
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
        Me.Label229.Location = New System.Drawing.Point(12, 325)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(591, 1)
        Me.Label229.TabIndex = 578
        Me.Label229.Text = "Label60"
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(29, 55)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 577
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data chan" & _
            "nel to the USI number"
        '
        'Label228
        '
        Me.Label228.BackColor = System.Drawing.Color.Black
        Me.Label228.Enabled = False
        Me.Label228.Location = New System.Drawing.Point(12, 110)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(591, 1)
        Me.Label228.TabIndex = 576
        Me.Label228.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI3
        '
        Me.btn_DefineHS_DummyModuleUSI3.Location = New System.Drawing.Point(279, 55)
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
        Me.Label106.Location = New System.Drawing.Point(29, 333)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(219, 39)
        Me.Label106.TabIndex = 549
        Me.Label106.Text = "Below is defined which intenal data should " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be connected to which outgoing HighSpee" & _
            "d " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (USI Slave 1 or 3). "
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(661, 46)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(428, 26)
        Me.Label219.TabIndex = 549
        Me.Label219.Text = "Below is defined which internal data should be send over High Speed from this mod" & _
            "ule to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another one which is connected over X10 as a SLAVE module."
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(655, 281)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(428, 26)
        Me.Label111.TabIndex = 549
        Me.Label111.Text = "Below is defined which internal data should be send over High Speed from this mod" & _
            "ule to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another one which is connected over X37 as a MASTER module."
        '
        'lbl_ReceivedHighSpeedData
        '
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(29, 120)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 549
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "should be connected to which inte" & _
            "rnal HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (A-D). "
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.Color.Black
        Me.Label152.Enabled = False
        Me.Label152.Location = New System.Drawing.Point(849, 106)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(40, 2)
        Me.Label152.TabIndex = 548
        Me.Label152.Text = "Label60"
        '
        'Label153
        '
        Me.Label153.BackColor = System.Drawing.Color.Black
        Me.Label153.Enabled = False
        Me.Label153.Location = New System.Drawing.Point(867, 104)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(6, 6)
        Me.Label153.TabIndex = 547
        Me.Label153.Text = "Label153"
        '
        'Label154
        '
        Me.Label154.BackColor = System.Drawing.Color.Black
        Me.Label154.Enabled = False
        Me.Label154.Location = New System.Drawing.Point(867, 188)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(6, 6)
        Me.Label154.TabIndex = 546
        Me.Label154.Text = "Label154"
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.Black
        Me.Label155.Enabled = False
        Me.Label155.Location = New System.Drawing.Point(867, 148)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(6, 6)
        Me.Label155.TabIndex = 545
        Me.Label155.Text = "Label155"
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.Black
        Me.Label156.Enabled = False
        Me.Label156.Location = New System.Drawing.Point(869, 237)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(20, 2)
        Me.Label156.TabIndex = 544
        Me.Label156.Text = "Label60"
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.Black
        Me.Label157.Enabled = False
        Me.Label157.Location = New System.Drawing.Point(869, 190)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(20, 2)
        Me.Label157.TabIndex = 542
        Me.Label157.Text = "Label60"
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.Black
        Me.Label158.Enabled = False
        Me.Label158.Location = New System.Drawing.Point(850, 150)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(40, 2)
        Me.Label158.TabIndex = 543
        Me.Label158.Text = "Label60"
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.Black
        Me.Label159.Enabled = False
        Me.Label159.Location = New System.Drawing.Point(869, 107)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(2, 130)
        Me.Label159.TabIndex = 541
        Me.Label159.Text = "Label33"
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.Black
        Me.Label160.Enabled = False
        Me.Label160.Location = New System.Drawing.Point(1072, 237)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(10, 2)
        Me.Label160.TabIndex = 539
        Me.Label160.Text = "Label59"
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.Black
        Me.Label161.Enabled = False
        Me.Label161.Location = New System.Drawing.Point(1073, 152)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(10, 2)
        Me.Label161.TabIndex = 540
        Me.Label161.Text = "Label59"
        '
        'Label162
        '
        Me.Label162.BackColor = System.Drawing.Color.Black
        Me.Label162.Enabled = False
        Me.Label162.Location = New System.Drawing.Point(1071, 192)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(10, 2)
        Me.Label162.TabIndex = 538
        Me.Label162.Text = "Label60"
        '
        'Label163
        '
        Me.Label163.BackColor = System.Drawing.Color.Black
        Me.Label163.Enabled = False
        Me.Label163.Location = New System.Drawing.Point(1072, 107)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(10, 2)
        Me.Label163.TabIndex = 537
        Me.Label163.Text = "Label60"
        '
        'btn_SendingHS_B2B_Master2Slave_USI6
        '
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Location = New System.Drawing.Point(1101, 202)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Name = "btn_SendingHS_B2B_Master2Slave_USI6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.TabIndex = 535
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Text = "Master to Slave USI 6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_B2B_Master2Slave_USI5
        '
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Location = New System.Drawing.Point(1101, 118)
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
        Me.Label164.Location = New System.Drawing.Point(1080, 220)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(2, 17)
        Me.Label164.TabIndex = 533
        Me.Label164.Text = "Label36"
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.Black
        Me.Label165.Enabled = False
        Me.Label165.Location = New System.Drawing.Point(1081, 135)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(2, 17)
        Me.Label165.TabIndex = 534
        Me.Label165.Text = "Label36"
        '
        'Label166
        '
        Me.Label166.BackColor = System.Drawing.Color.Black
        Me.Label166.Enabled = False
        Me.Label166.Location = New System.Drawing.Point(1080, 220)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(20, 2)
        Me.Label166.TabIndex = 531
        Me.Label166.Text = "Label37"
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.Black
        Me.Label167.Enabled = False
        Me.Label167.Location = New System.Drawing.Point(1081, 135)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(20, 2)
        Me.Label167.TabIndex = 532
        Me.Label167.Text = "Label37"
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.Black
        Me.Label168.Enabled = False
        Me.Label168.Location = New System.Drawing.Point(1080, 192)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(2, 19)
        Me.Label168.TabIndex = 529
        Me.Label168.Text = "Label33"
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.Black
        Me.Label169.Enabled = False
        Me.Label169.Location = New System.Drawing.Point(1080, 209)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(20, 2)
        Me.Label169.TabIndex = 527
        Me.Label169.Text = "Label34"
        '
        'Label170
        '
        Me.Label170.BackColor = System.Drawing.Color.Black
        Me.Label170.Enabled = False
        Me.Label170.Location = New System.Drawing.Point(1081, 107)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(2, 19)
        Me.Label170.TabIndex = 530
        Me.Label170.Text = "Label33"
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.Black
        Me.Label171.Enabled = False
        Me.Label171.Location = New System.Drawing.Point(1081, 124)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(20, 2)
        Me.Label171.TabIndex = 528
        Me.Label171.Text = "Label34"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(891, 208)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(164, 13)
        Me.Label172.TabIndex = 517
        Me.Label172.Text = "Board to board output lower word"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(891, 164)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(166, 13)
        Me.Label173.TabIndex = 519
        Me.Label173.Text = "Board to board output upper word"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(891, 124)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(164, 13)
        Me.Label174.TabIndex = 518
        Me.Label174.Text = "Board to board output lower word"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(891, 80)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(166, 13)
        Me.Label175.TabIndex = 520
        Me.Label175.Text = "Board to board output upper word"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(1135, 402)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(53, 25)
        Me.Label109.TabIndex = 516
        Me.Label109.Text = "X37"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(1135, 164)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(53, 25)
        Me.Label108.TabIndex = 516
        Me.Label108.Text = "X10"
        '
        'lbl_USIHighSpeedConfiguration_BoradToBoardConnection
        '
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.AutoSize = True
    End Sub

End Class
End Namespace
