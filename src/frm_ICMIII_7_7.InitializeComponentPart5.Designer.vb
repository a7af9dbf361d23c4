Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'pwmc_PWM1
        '
        Me.pwmc_PWM1.pdIGBTGateOffResistorV5 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV6 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV9V12 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV1V4 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV5 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV6 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV9V12 = 0.0R
        Me.pwmc_PWM1.pdIGBTResistorMaxValue = 100.0R
        Me.pwmc_PWM1.pdMaxVoltValue = 11.0R
        Me.pwmc_PWM1.pdMinVoltValue = -11.0R
        Me.pwmc_PWM1.pdOutputFrequency = 20.0R
        Me.pwmc_PWM1.pdUoControllerBlockValue = 0.0R
        Me.pwmc_PWM1.pdUoMaxValue = 0.0R
        Me.pwmc_PWM1.pdUoMinValue = 0.0R
        Me.pwmc_PWM1.pdV5OnThreshold = 0.0R
        Me.pwmc_PWM1.pdV6OnThreshold = 0.0R
        Me.pwmc_PWM1.piBlockModeSelectedIndex = 0
        Me.pwmc_PWM1.piDeadtimeV1V4SelectedIndex = 3
        Me.pwmc_PWM1.piDeadtimeV5V6SelectedIndex = 3
        Me.pwmc_PWM1.piMco_Delta_I_CompInputMuxSelectedIndex = 0
        Me.pwmc_PWM1.piModeSelectedIndex = 0
        Me.pwmc_PWM1.piV5V6BlocktimeSelectedIndex = 0
        Me.pwmc_PWM1.psControlName = "PWM"
        Me.pwmc_PWM1.psDeadtimeV1V4SelectedItem = "1,0µSec"
        Me.pwmc_PWM1.psMco_Delta_I_CompInputMuxSelectedItem = "Disabled"
        Me.pwmc_PWM1.Size = New System.Drawing.Size(180, 25)
        Me.pwmc_PWM1.TabIndex = 402
        '
        'mmc_Adder2
        '
        Me.mmc_Adder2.Location = New System.Drawing.Point(592, 372)
        Me.mmc_Adder2.Name = "mmc_Adder2"
        Me.mmc_Adder2.pbUserChangedControlSettings = False
        Me.mmc_Adder2.pdMaxVoltValue = 11.0R
        Me.mmc_Adder2.pdMinVoltValue = -11.0R
        Me.mmc_Adder2.pdUoMaxValue = 10.0R
        Me.mmc_Adder2.pdUoMinValue = -10.0R
        Me.mmc_Adder2.psControlName = "Adder"
        Me.mmc_Adder2.psMaxValueLabelText = "Max. value"
        Me.mmc_Adder2.psMinValueLabelText = "Min. value"
        Me.mmc_Adder2.Size = New System.Drawing.Size(130, 25)
        Me.mmc_Adder2.TabIndex = 178
        '
        'mmc_Adder1
        '
        Me.mmc_Adder1.Location = New System.Drawing.Point(591, 75)
        Me.mmc_Adder1.Name = "mmc_Adder1"
        Me.mmc_Adder1.pbUserChangedControlSettings = False
        Me.mmc_Adder1.pdMaxVoltValue = 11.0R
        Me.mmc_Adder1.pdMinVoltValue = -11.0R
        Me.mmc_Adder1.pdUoMaxValue = 10.0R
        Me.mmc_Adder1.pdUoMinValue = -10.0R
        Me.mmc_Adder1.psControlName = "Adder"
        Me.mmc_Adder1.psMaxValueLabelText = "Max. value"
        Me.mmc_Adder1.psMinValueLabelText = "Min. value"
        Me.mmc_Adder1.Size = New System.Drawing.Size(130, 25)
        Me.mmc_Adder1.TabIndex = 178
        '
        'udcc_UdCorrectionControl0
        '
        Me.udcc_UdCorrectionControl0.Location = New System.Drawing.Point(924, 103)
        Me.udcc_UdCorrectionControl0.Name = "udcc_UdCorrectionControl0"
        Me.udcc_UdCorrectionControl0.pbUdCorrectionActive = True
        Me.udcc_UdCorrectionControl0.pbUserChangedControlSettings = False
        Me.udcc_UdCorrectionControl0.pdMaxVoltValue = 11.0R
        Me.udcc_UdCorrectionControl0.pdMinVoltValue = -11.0R
        Me.udcc_UdCorrectionControl0.pdUdModuleValue = 0.0R
        Me.udcc_UdCorrectionControl0.pdUdNominalValue = 0.0R
        Me.udcc_UdCorrectionControl0.pdUoMaxValue = 0.0R
        Me.udcc_UdCorrectionControl0.pdUoMinValue = 0.0R
        Me.udcc_UdCorrectionControl0.psControlName = "UD correction"
        Me.udcc_UdCorrectionControl0.pUdNominalValueLabelText = "Ud nominal voltage"
        Me.udcc_UdCorrectionControl0.Size = New System.Drawing.Size(130, 25)
        Me.udcc_UdCorrectionControl0.TabIndex = 285
        '
        'udcc_UdCorrectionControl90
        '
        Me.udcc_UdCorrectionControl90.Location = New System.Drawing.Point(924, 400)
        Me.udcc_UdCorrectionControl90.Name = "udcc_UdCorrectionControl90"
        Me.udcc_UdCorrectionControl90.pbUdCorrectionActive = True
        Me.udcc_UdCorrectionControl90.pbUserChangedControlSettings = False
        Me.udcc_UdCorrectionControl90.pdMaxVoltValue = 11.0R
        Me.udcc_UdCorrectionControl90.pdMinVoltValue = -11.0R
        Me.udcc_UdCorrectionControl90.pdUdModuleValue = 0.0R
        Me.udcc_UdCorrectionControl90.pdUdNominalValue = 0.0R
        Me.udcc_UdCorrectionControl90.pdUoMaxValue = 0.0R
        Me.udcc_UdCorrectionControl90.pdUoMinValue = 0.0R
        Me.udcc_UdCorrectionControl90.psControlName = "UD correction"
        Me.udcc_UdCorrectionControl90.pUdNominalValueLabelText = "Ud nominal voltage"
        Me.udcc_UdCorrectionControl90.Size = New System.Drawing.Size(130, 25)
        Me.udcc_UdCorrectionControl90.TabIndex = 285
        '
        'tabpg_USIHighspeedConfiguration
        '
        Me.tabpg_USIHighspeedConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.muxc_USIHighSpeedReturnChannel_USI1)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.muxc_USIHighSpeedReturnChannel_USI2)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHighSpeedReturnChannel_Line_USI2)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHighSpeedReturnChannel_Line_USI1)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_USIHighSpeedReturnChannel_USI2)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHSLine2)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_DefineHS_DummyModuleUSI2)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHS_Line1)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannels)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHighSpeedChCfg)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_USIHighSpeedReturnChannel_USI1)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHighSpeedReturnChannel_USI2)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHighSpeedReturnChannel_USI1)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannel_Frame)
        Me.tabpg_USIHighspeedConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_USIHighspeedConfiguration.Name = "tabpg_USIHighspeedConfiguration"
        Me.tabpg_USIHighspeedConfiguration.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_USIHighspeedConfiguration.TabIndex = 3
        Me.tabpg_USIHighspeedConfiguration.Text = "USI highspeed configuration"
        '
        'muxc_USIHighSpeedReturnChannel_USI2
        '
        Me.muxc_USIHighSpeedReturnChannel_USI2.Location = New System.Drawing.Point(504, 272)
        Me.muxc_USIHighSpeedReturnChannel_USI2.Name = "muxc_USIHighSpeedReturnChannel_USI2"
        Me.muxc_USIHighSpeedReturnChannel_USI2.pbExpandControlButtonVisible = False
        Me.muxc_USIHighSpeedReturnChannel_USI2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_USIHighSpeedReturnChannel_USI2.pbUserChangedControlSettings = False
        Me.muxc_USIHighSpeedReturnChannel_USI2.piControlLargeWidth = 220
        Me.muxc_USIHighSpeedReturnChannel_USI2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_USIHighSpeedReturnChannel_USI2.psControlName = "Multiplexer"
        Me.muxc_USIHighSpeedReturnChannel_USI2.Size = New System.Drawing.Size(220, 25)
        Me.muxc_USIHighSpeedReturnChannel_USI2.TabIndex = 631
        '
        'muxc_USIHighSpeedReturnChannel_USI1
        '
        Me.muxc_USIHighSpeedReturnChannel_USI1.Location = New System.Drawing.Point(502, 140)
        Me.muxc_USIHighSpeedReturnChannel_USI1.Name = "muxc_USIHighSpeedReturnChannel_USI1"
        Me.muxc_USIHighSpeedReturnChannel_USI1.pbExpandControlButtonVisible = False
        Me.muxc_USIHighSpeedReturnChannel_USI1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_USIHighSpeedReturnChannel_USI1.pbUserChangedControlSettings = False
        Me.muxc_USIHighSpeedReturnChannel_USI1.piControlLargeWidth = 250
        Me.muxc_USIHighSpeedReturnChannel_USI1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_USIHighSpeedReturnChannel_USI1.psControlName = "Multiplexer"
        Me.muxc_USIHighSpeedReturnChannel_USI1.Size = New System.Drawing.Size(250, 25)
        Me.muxc_USIHighSpeedReturnChannel_USI1.TabIndex = 610
        '
        'lbl_USIHighSpeedReturnChannel_Line_USI2
        '
        Me.lbl_USIHighSpeedReturnChannel_Line_USI2.BackColor = System.Drawing.Color.Black
        Me.lbl_USIHighSpeedReturnChannel_Line_USI2.Enabled = False
        Me.lbl_USIHighSpeedReturnChannel_Line_USI2.Location = New System.Drawing.Point(631, 282)
        Me.lbl_USIHighSpeedReturnChannel_Line_USI2.Name = "lbl_USIHighSpeedReturnChannel_Line_USI2"
        Me.lbl_USIHighSpeedReturnChannel_Line_USI2.Size = New System.Drawing.Size(75, 2)
        Me.lbl_USIHighSpeedReturnChannel_Line_USI2.TabIndex = 646
        Me.lbl_USIHighSpeedReturnChannel_Line_USI2.Text = "Label41"
        '
        'lbl_USIHighSpeedReturnChannel_Line_USI1
        '
        Me.lbl_USIHighSpeedReturnChannel_Line_USI1.BackColor = System.Drawing.Color.Black
        Me.lbl_USIHighSpeedReturnChannel_Line_USI1.Enabled = False
        Me.lbl_USIHighSpeedReturnChannel_Line_USI1.Location = New System.Drawing.Point(631, 150)
        Me.lbl_USIHighSpeedReturnChannel_Line_USI1.Name = "lbl_USIHighSpeedReturnChannel_Line_USI1"
        Me.lbl_USIHighSpeedReturnChannel_Line_USI1.Size = New System.Drawing.Size(75, 2)
        Me.lbl_USIHighSpeedReturnChannel_Line_USI1.TabIndex = 640
        Me.lbl_USIHighSpeedReturnChannel_Line_USI1.Text = "Label40"
        '
        'btn_USIHighSpeedReturnChannel_USI2
        '
        Me.btn_USIHighSpeedReturnChannel_USI2.Enabled = False
        Me.btn_USIHighSpeedReturnChannel_USI2.Location = New System.Drawing.Point(704, 271)
        Me.btn_USIHighSpeedReturnChannel_USI2.Name = "btn_USIHighSpeedReturnChannel_USI2"
        Me.btn_USIHighSpeedReturnChannel_USI2.Size = New System.Drawing.Size(130, 25)
        Me.btn_USIHighSpeedReturnChannel_USI2.TabIndex = 639
        Me.btn_USIHighSpeedReturnChannel_USI2.Text = "Slave USI 2"
        Me.btn_USIHighSpeedReturnChannel_USI2.UseVisualStyleBackColor = True
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(16, 109)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 628
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Hi" & _
    "ghSpeed data channel to the USI number"
        '
        'lbl_USIHSLine2
        '
        Me.lbl_USIHSLine2.BackColor = System.Drawing.Color.Black
        Me.lbl_USIHSLine2.Enabled = False
        Me.lbl_USIHSLine2.Location = New System.Drawing.Point(7, 166)
        Me.lbl_USIHSLine2.Name = "lbl_USIHSLine2"
        Me.lbl_USIHSLine2.Size = New System.Drawing.Size(450, 1)
        Me.lbl_USIHSLine2.TabIndex = 627
        Me.lbl_USIHSLine2.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI2
        '
        Me.btn_DefineHS_DummyModuleUSI2.Location = New System.Drawing.Point(266, 109)
        Me.btn_DefineHS_DummyModuleUSI2.Name = "btn_DefineHS_DummyModuleUSI2"
        Me.btn_DefineHS_DummyModuleUSI2.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI2.TabIndex = 626
        Me.btn_DefineHS_DummyModuleUSI2.Text = "Slave USI 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI2.UseVisualStyleBackColor = True
        '
        'lbl_USIHS_Line1
        '
        Me.lbl_USIHS_Line1.BackColor = System.Drawing.Color.Black
        Me.lbl_USIHS_Line1.Enabled = False
        Me.lbl_USIHS_Line1.Location = New System.Drawing.Point(463, 10)
        Me.lbl_USIHS_Line1.Name = "lbl_USIHS_Line1"
        Me.lbl_USIHS_Line1.Size = New System.Drawing.Size(1, 630)
        Me.lbl_USIHS_Line1.TabIndex = 625
        Me.lbl_USIHS_Line1.Text = "Label33"
        '
        'lbl_HighSpeedTransferChannels
        '
        Me.lbl_HighSpeedTransferChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HighSpeedTransferChannels.Location = New System.Drawing.Point(495, 74)
        Me.lbl_HighSpeedTransferChannels.Name = "lbl_HighSpeedTransferChannels"
        Me.lbl_HighSpeedTransferChannels.Size = New System.Drawing.Size(370, 39)
        Me.lbl_HighSpeedTransferChannels.TabIndex = 624
        Me.lbl_HighSpeedTransferChannels.Text = "Below is defined which intenal data should be connected to which outgoing HighSpe" & _
    "ed transfer " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel ."
        '
        'lbl_USIHighSpeedChCfg
        '
        Me.lbl_USIHighSpeedChCfg.AutoSize = True
        Me.lbl_USIHighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(14, 14)
        Me.lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
        Me.lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(432, 25)
        Me.lbl_USIHighSpeedChCfg.TabIndex = 620
        Me.lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
        '
        'btn_USIHighSpeedReturnChannel_USI1
        '
        Me.btn_USIHighSpeedReturnChannel_USI1.Enabled = False
        Me.btn_USIHighSpeedReturnChannel_USI1.Location = New System.Drawing.Point(704, 139)
        Me.btn_USIHighSpeedReturnChannel_USI1.Name = "btn_USIHighSpeedReturnChannel_USI1"
        Me.btn_USIHighSpeedReturnChannel_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_USIHighSpeedReturnChannel_USI1.TabIndex = 619
        Me.btn_USIHighSpeedReturnChannel_USI1.Text = "Slave USI 1"
        Me.btn_USIHighSpeedReturnChannel_USI1.UseVisualStyleBackColor = True
        '
        'lbl_USIHighSpeedReturnChannel_USI2
        '
        Me.lbl_USIHighSpeedReturnChannel_USI2.AutoSize = True
        Me.lbl_USIHighSpeedReturnChannel_USI2.Location = New System.Drawing.Point(508, 256)
        Me.lbl_USIHighSpeedReturnChannel_USI2.Name = "lbl_USIHighSpeedReturnChannel_USI2"
        Me.lbl_USIHighSpeedReturnChannel_USI2.Size = New System.Drawing.Size(185, 13)
        Me.lbl_USIHighSpeedReturnChannel_USI2.TabIndex = 605
        Me.lbl_USIHighSpeedReturnChannel_USI2.Text = "USI HighSpeed Return Channel USI2"
        '
        'lbl_USIHighSpeedReturnChannel_USI1
        '
        Me.lbl_USIHighSpeedReturnChannel_USI1.AutoSize = True
        Me.lbl_USIHighSpeedReturnChannel_USI1.Location = New System.Drawing.Point(508, 122)
        Me.lbl_USIHighSpeedReturnChannel_USI1.Name = "lbl_USIHighSpeedReturnChannel_USI1"
        Me.lbl_USIHighSpeedReturnChannel_USI1.Size = New System.Drawing.Size(185, 13)
        Me.lbl_USIHighSpeedReturnChannel_USI1.TabIndex = 605
        Me.lbl_USIHighSpeedReturnChannel_USI1.Text = "USI HighSpeed Return Channel USI1"
        '
        'btn_WriteUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(903, 297)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 604
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Text = "Write USI high speed configuration into module RAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_HighSpeedTransferChannel_Frame
        '
        Me.lbl_HighSpeedTransferChannel_Frame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_HighSpeedTransferChannel_Frame.Location = New System.Drawing.Point(491, 87)
        Me.lbl_HighSpeedTransferChannel_Frame.Name = "lbl_HighSpeedTransferChannel_Frame"
        Me.lbl_HighSpeedTransferChannel_Frame.Size = New System.Drawing.Size(397, 258)
        Me.lbl_HighSpeedTransferChannel_Frame.TabIndex = 647
        '
        'tabpg_WaterFlowConfiguration
        '
        Me.tabpg_WaterFlowConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label57)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label69)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName02)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label70)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName01)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.chk_WaterFlowLiveView)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.btn_WriteWaterflowConfigurationIntoModuleRAM)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_FlowMeterSettingsHeadline)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl01)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl02)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_FlowMeterSettingsRect)
        Me.tabpg_WaterFlowConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_WaterFlowConfiguration.Name = "tabpg_WaterFlowConfiguration"
        Me.tabpg_WaterFlowConfiguration.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_WaterFlowConfiguration.TabIndex = 4
        Me.tabpg_WaterFlowConfiguration.Text = "Waterflow configuration"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(45, 31)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(84, 13)
        Me.Label57.TabIndex = 290
        Me.Label57.Text = "Flowmeter name"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(7, 227)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(35, 13)
        Me.Label69.TabIndex = 289
        Me.Label69.Text = "X30.6"
        '
        'tbo_WaterMeasurementFlowMeterName02
        '
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(48, 224)
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.tbo_WaterMeasurementFlowMeterName02.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName02.TabIndex = 288
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(7, 50)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 287
        Me.Label70.Text = "X30.5"
        '
        'tbo_WaterMeasurementFlowMeterName01
        '
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(48, 47)
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.tbo_WaterMeasurementFlowMeterName01.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName01.TabIndex = 286
        '
        'chk_WaterFlowLiveView
        '
        Me.chk_WaterFlowLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(436, 395)
        Me.chk_WaterFlowLiveView.Name = "chk_WaterFlowLiveView"
        Me.chk_WaterFlowLiveView.Size = New System.Drawing.Size(130, 44)
        Me.chk_WaterFlowLiveView.TabIndex = 285
        Me.chk_WaterFlowLiveView.Text = "Live View"
        Me.chk_WaterFlowLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_WaterFlowLiveView.UseVisualStyleBackColor = True
        '
        'btn_WriteWaterflowConfigurationIntoModuleRAM
        '
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Location = New System.Drawing.Point(572, 395)
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Name = "btn_WriteWaterflowConfigurationIntoModuleRAM"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Size = New System.Drawing.Size(166, 44)
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.TabIndex = 284
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Text = "Write Waterflow Configuration into module RAM"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_FlowMeterSettingsHeadline
        '
        Me.lbl_FlowMeterSettingsHeadline.AutoSize = True
        Me.lbl_FlowMeterSettingsHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FlowMeterSettingsHeadline.Location = New System.Drawing.Point(7, 7)
        Me.lbl_FlowMeterSettingsHeadline.Name = "lbl_FlowMeterSettingsHeadline"
        Me.lbl_FlowMeterSettingsHeadline.Size = New System.Drawing.Size(112, 13)
        Me.lbl_FlowMeterSettingsHeadline.TabIndex = 661
        Me.lbl_FlowMeterSettingsHeadline.Text = "Flowmeter settings"
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(190, 47)
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.WaterMeasurementControl01.pbchk_ExpandControl = False
        Me.WaterMeasurementControl01.pbExpandControlPossible = True
        Me.WaterMeasurementControl01.pbLiveViewEnabled = False
        Me.WaterMeasurementControl01.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl01.pdLSBValue = 5.1222741615777542E-09R
        Me.WaterMeasurementControl01.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl01.pdValueToBeShownInLiveView = 0.0R
        Me.WaterMeasurementControl01.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl01.psControlName = "Waterflow Control 1"
        Me.WaterMeasurementControl01.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl01.TabIndex = 291
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(190, 224)
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl02.pbchk_ExpandControl = False
        Me.WaterMeasurementControl02.pbExpandControlPossible = True
        Me.WaterMeasurementControl02.pbLiveViewEnabled = False
        Me.WaterMeasurementControl02.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl02.pdLSBValue = 5.1222741615777542E-09R
        Me.WaterMeasurementControl02.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl02.pdValueToBeShownInLiveView = 0.0R
        Me.WaterMeasurementControl02.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl02.psControlName = "Waterflow Control 2"
        Me.WaterMeasurementControl02.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl02.TabIndex = 292
        '
        'lbl_FlowMeterSettingsRect
        '
        Me.lbl_FlowMeterSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_FlowMeterSettingsRect.Location = New System.Drawing.Point(4, 15)
        Me.lbl_FlowMeterSettingsRect.Name = "lbl_FlowMeterSettingsRect"
        Me.lbl_FlowMeterSettingsRect.Size = New System.Drawing.Size(416, 424)
        Me.lbl_FlowMeterSettingsRect.TabIndex = 662
        '
        'tabpg_Datalogger
        '
        Me.tabpg_Datalogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_Datalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.tabpg_Datalogger.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_Datalogger.Name = "tabpg_Datalogger"
        Me.tabpg_Datalogger.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_Datalogger.TabIndex = 5
        Me.tabpg_Datalogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'tabpg_DataStorage
        '
        Me.tabpg_DataStorage.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_DataStorage.Controls.Add(Me.UserControl_DataStorage)
        Me.tabpg_DataStorage.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_DataStorage.Name = "tabpg_DataStorage"
        Me.tabpg_DataStorage.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_DataStorage.TabIndex = 10
        Me.tabpg_DataStorage.Text = "Data storage"
        '
        'UserControl_DataStorage
        '
        Me.UserControl_DataStorage.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataStorage.Name = "UserControl_DataStorage"
        Me.UserControl_DataStorage.Size = New System.Drawing.Size(1100, 520)
        Me.UserControl_DataStorage.TabIndex = 0
        '
        'tabpg_SPIHubCH1
        '
        Me.tabpg_SPIHubCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1Desc)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ModuleVersion_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_ModuleVersion_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH1)
        Me.tabpg_SPIHubCH1.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH1.Name = "tabpg_SPIHubCH1"
        Me.tabpg_SPIHubCH1.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_SPIHubCH1.TabIndex = 6
        Me.tabpg_SPIHubCH1.Text = "SPI CH1"
        '
        'lbl_ConnectionStatus_SPI_CH1Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH1Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Name = "lbl_ConnectionStatus_SPI_CH1Desc"
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH1
        '
        Me.lbl_ModuleVersion_SPI_CH1.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH1.Name = "lbl_ModuleVersion_SPI_CH1"
        Me.lbl_ModuleVersion_SPI_CH1.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH1.TabIndex = 4
        Me.lbl_ModuleVersion_SPI_CH1.Text = "Version"
        '
        'lbl_SelectConnectedModule_SPI_CH1
        '
        Me.lbl_SelectConnectedModule_SPI_CH1.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH1.Name = "lbl_SelectConnectedModule_SPI_CH1"
        Me.lbl_SelectConnectedModule_SPI_CH1.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH1.TabIndex = 4
        Me.lbl_SelectConnectedModule_SPI_CH1.Text = "Select connected module on SPI CH1"
        '
        'lbl_ConnectionStatus_SPI_CH1
        '
        Me.lbl_ConnectionStatus_SPI_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH1.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH1.Name = "lbl_ConnectionStatus_SPI_CH1"
        Me.lbl_ConnectionStatus_SPI_CH1.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH1.TabIndex = 3
        Me.lbl_ConnectionStatus_SPI_CH1.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_ModuleVersion_SPI_CH1
        '
        Me.cbo_ModuleVersion_SPI_CH1.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH1.Name = "cbo_ModuleVersion_SPI_CH1"
        Me.cbo_ModuleVersion_SPI_CH1.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH1.TabIndex = 2
        '
        'cbo_SelectConnectedModule_SPI_CH1
        '
        Me.cbo_SelectConnectedModule_SPI_CH1.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH1.Name = "cbo_SelectConnectedModule_SPI_CH1"
        Me.cbo_SelectConnectedModule_SPI_CH1.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH1.TabIndex = 2
        '
        'tabpg_SPIHubCH2
        '
        Me.tabpg_SPIHubCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2Desc)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ModuleVersion_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_ModuleVersion_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH2)
        Me.tabpg_SPIHubCH2.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH2.Name = "tabpg_SPIHubCH2"
        Me.tabpg_SPIHubCH2.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_SPIHubCH2.TabIndex = 7
        Me.tabpg_SPIHubCH2.Text = "SPI CH2"
        '
        'lbl_ConnectionStatus_SPI_CH2Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH2Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Name = "lbl_ConnectionStatus_SPI_CH2Desc"
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH2
        '
        Me.lbl_ModuleVersion_SPI_CH2.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH2.Name = "lbl_ModuleVersion_SPI_CH2"
        Me.lbl_ModuleVersion_SPI_CH2.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH2.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH2.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH2
        '
        Me.cbo_ModuleVersion_SPI_CH2.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH2.Name = "cbo_ModuleVersion_SPI_CH2"
        Me.cbo_ModuleVersion_SPI_CH2.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH2.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH2
        '
        Me.lbl_SelectConnectedModule_SPI_CH2.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH2.Name = "lbl_SelectConnectedModule_SPI_CH2"
        Me.lbl_SelectConnectedModule_SPI_CH2.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH2.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH2.Text = "Select connected module on SPI CH2"
        '
        'lbl_ConnectionStatus_SPI_CH2
        '
        Me.lbl_ConnectionStatus_SPI_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH2.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH2.Name = "lbl_ConnectionStatus_SPI_CH2"
        Me.lbl_ConnectionStatus_SPI_CH2.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH2.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH2.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH2
        '
        Me.cbo_SelectConnectedModule_SPI_CH2.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH2.Name = "cbo_SelectConnectedModule_SPI_CH2"
        Me.cbo_SelectConnectedModule_SPI_CH2.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH2.TabIndex = 3
        '
        'tabpg_SPIHubCH3
        '
        Me.tabpg_SPIHubCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3Desc)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ModuleVersion_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_ModuleVersion_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH3)
        Me.tabpg_SPIHubCH3.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH3.Name = "tabpg_SPIHubCH3"
        Me.tabpg_SPIHubCH3.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_SPIHubCH3.TabIndex = 8
        Me.tabpg_SPIHubCH3.Text = "SPI CH3"
        '
        'lbl_ConnectionStatus_SPI_CH3Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH3Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Name = "lbl_ConnectionStatus_SPI_CH3Desc"
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH3
        '
        Me.lbl_ModuleVersion_SPI_CH3.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH3.Name = "lbl_ModuleVersion_SPI_CH3"
        Me.lbl_ModuleVersion_SPI_CH3.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH3.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH3.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH3
        '
        Me.cbo_ModuleVersion_SPI_CH3.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH3.Name = "cbo_ModuleVersion_SPI_CH3"
        Me.cbo_ModuleVersion_SPI_CH3.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH3.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH3
        '
        Me.lbl_SelectConnectedModule_SPI_CH3.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH3.Name = "lbl_SelectConnectedModule_SPI_CH3"
        Me.lbl_SelectConnectedModule_SPI_CH3.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH3.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH3.Text = "Select connected module on SPI CH3"
        '
        'lbl_ConnectionStatus_SPI_CH3
        '
        Me.lbl_ConnectionStatus_SPI_CH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH3.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH3.Name = "lbl_ConnectionStatus_SPI_CH3"
        Me.lbl_ConnectionStatus_SPI_CH3.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH3.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH3.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH3
        '
        Me.cbo_SelectConnectedModule_SPI_CH3.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH3.Name = "cbo_SelectConnectedModule_SPI_CH3"
        Me.cbo_SelectConnectedModule_SPI_CH3.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH3.TabIndex = 3
        '
        'tabpg_SPIHubCH4
        '
        Me.tabpg_SPIHubCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4Desc)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ModuleVersion_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_ModuleVersion_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH4)
        Me.tabpg_SPIHubCH4.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH4.Name = "tabpg_SPIHubCH4"
        Me.tabpg_SPIHubCH4.Size = New System.Drawing.Size(1132, 649)
        Me.tabpg_SPIHubCH4.TabIndex = 9
        Me.tabpg_SPIHubCH4.Text = "SPI CH4"
        '
        'lbl_ConnectionStatus_SPI_CH4Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH4Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Name = "lbl_ConnectionStatus_SPI_CH4Desc"
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.TabIndex = 8
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH4
        '
        Me.lbl_ModuleVersion_SPI_CH4.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH4.Name = "lbl_ModuleVersion_SPI_CH4"
        Me.lbl_ModuleVersion_SPI_CH4.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH4.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH4.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH4
        '
        Me.cbo_ModuleVersion_SPI_CH4.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH4.Name = "cbo_ModuleVersion_SPI_CH4"
        Me.cbo_ModuleVersion_SPI_CH4.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH4.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH4
        '
        Me.lbl_SelectConnectedModule_SPI_CH4.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH4.Name = "lbl_SelectConnectedModule_SPI_CH4"
        Me.lbl_SelectConnectedModule_SPI_CH4.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH4.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH4.Text = "Select connected module on SPI CH4"
        '
        'lbl_ConnectionStatus_SPI_CH4
        '
        Me.lbl_ConnectionStatus_SPI_CH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH4.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH4.Name = "lbl_ConnectionStatus_SPI_CH4"
        Me.lbl_ConnectionStatus_SPI_CH4.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH4.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH4.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH4
        '
        Me.cbo_SelectConnectedModule_SPI_CH4.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH4.Name = "cbo_SelectConnectedModule_SPI_CH4"
        Me.cbo_SelectConnectedModule_SPI_CH4.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH4.TabIndex = 3
        '
        'frm_ICMIII_7_7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1164, 696)
        Me.Controls.Add(Me.tabctl_FunctionalityCollection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ICMIII_7_7"
        Me.ShowInTaskbar = False
        Me.Text = "Interlock & Control Module Version III"
        Me.tabpg_InterlockConfiguration.ResumeLayout(False)
        Me.tabpg_InterlockConfiguration.PerformLayout()
        Me.tabpg_EnvironmentData.ResumeLayout(False)
        Me.tabpg_EnvironmentData.PerformLayout()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabctl_FunctionalityCollection.ResumeLayout(False)
        Me.tabpg_ControllerConfiguration.ResumeLayout(False)
        Me.tabpg_ControllerConfiguration.PerformLayout()
        Me.tabpg_USIHighspeedConfiguration.ResumeLayout(False)
        Me.tabpg_USIHighspeedConfiguration.PerformLayout()
        Me.tabpg_WaterFlowConfiguration.ResumeLayout(False)
        Me.tabpg_WaterFlowConfiguration.PerformLayout()
        Me.tabpg_Datalogger.ResumeLayout(False)
        Me.tabpg_DataStorage.ResumeLayout(False)
        Me.tabpg_SPIHubCH1.ResumeLayout(False)
        Me.tabpg_SPIHubCH1.PerformLayout()
        Me.tabpg_SPIHubCH2.ResumeLayout(False)
        Me.tabpg_SPIHubCH2.PerformLayout()
        Me.tabpg_SPIHubCH3.ResumeLayout(False)
        Me.tabpg_SPIHubCH3.PerformLayout()
        Me.tabpg_SPIHubCH4.ResumeLayout(False)
        Me.tabpg_SPIHubCH4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
