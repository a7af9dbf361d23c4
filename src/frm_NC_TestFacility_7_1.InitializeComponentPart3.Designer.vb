Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'lbl_TimeSettingsHeadline
        '
        Me.lbl_TimeSettingsHeadline.Location = New System.Drawing.Point(248, 541)
        Me.lbl_TimeSettingsHeadline.Name = "lbl_TimeSettingsHeadline"
        Me.lbl_TimeSettingsHeadline.Size = New System.Drawing.Size(69, 13)
        Me.lbl_TimeSettingsHeadline.TabIndex = 672
        Me.lbl_TimeSettingsHeadline.Text = "Time settings"
        '
        'lbl_TimeSettingsRect
        '
        Me.lbl_TimeSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TimeSettingsRect.Location = New System.Drawing.Point(245, 547)
        Me.lbl_TimeSettingsRect.Name = "lbl_TimeSettingsRect"
        Me.lbl_TimeSettingsRect.Size = New System.Drawing.Size(300, 88)
        Me.lbl_TimeSettingsRect.TabIndex = 671
        '
        'lbl_SetValueSettingsHeadline
        '
        Me.lbl_SetValueSettingsHeadline.AutoSize = True
        Me.lbl_SetValueSettingsHeadline.Location = New System.Drawing.Point(559, 541)
        Me.lbl_SetValueSettingsHeadline.Name = "lbl_SetValueSettingsHeadline"
        Me.lbl_SetValueSettingsHeadline.Size = New System.Drawing.Size(91, 13)
        Me.lbl_SetValueSettingsHeadline.TabIndex = 673
        Me.lbl_SetValueSettingsHeadline.Text = "Set value settings"
        '
        'lbl_SetValueSettingsRect
        '
        Me.lbl_SetValueSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetValueSettingsRect.Location = New System.Drawing.Point(556, 547)
        Me.lbl_SetValueSettingsRect.Name = "lbl_SetValueSettingsRect"
        Me.lbl_SetValueSettingsRect.Size = New System.Drawing.Size(200, 88)
        Me.lbl_SetValueSettingsRect.TabIndex = 674
        '
        'DifferenceMultiplierControlC3
        '
        Me.DifferenceMultiplierControlC3.Location = New System.Drawing.Point(122, 423)
        Me.DifferenceMultiplierControlC3.Name = "DifferenceMultiplierControlC3"
        Me.DifferenceMultiplierControlC3.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControlC3.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControlC3.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControlC3.psControlName = "Multiplier"
        Me.DifferenceMultiplierControlC3.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControlC3.TabIndex = 283
        '
        'PiControllerControl2
        '
        Me.PiControllerControl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl2.Location = New System.Drawing.Point(336, 161)
        Me.PiControllerControl2.Name = "PiControllerControl2"
        Me.PiControllerControl2.pbIPartDisableComparatorActive = True
        Me.PiControllerControl2.pbP2PartComparatorActive = True
        Me.PiControllerControl2.pbStaticValueOutActive = True
        Me.PiControllerControl2.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl2.pbUserChangedControlSettings = False
        Me.PiControllerControl2.pdMaxVoltValue = 11.0R
        Me.PiControllerControl2.pdMinVoltValue = -11.0R
        Me.PiControllerControl2.pdUoMaxValue = 10.0R
        Me.PiControllerControl2.pdUoMinValue = -10.0R
        Me.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl2.psControlName = "PI Controller 2"
        Me.PiControllerControl2.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl2.TabIndex = 202
        '
        'UdCorrectionControlC2
        '
        Me.UdCorrectionControlC2.Location = New System.Drawing.Point(767, 228)
        Me.UdCorrectionControlC2.Name = "UdCorrectionControlC2"
        Me.UdCorrectionControlC2.pbUdCorrectionActive = True
        Me.UdCorrectionControlC2.pbUserChangedControlSettings = False
        Me.UdCorrectionControlC2.pdMaxVoltValue = 11.0R
        Me.UdCorrectionControlC2.pdMinVoltValue = -11.0R
        Me.UdCorrectionControlC2.pdUdModuleValue = 0R
        Me.UdCorrectionControlC2.pdUdNominalValue = 0R
        Me.UdCorrectionControlC2.pdUoMaxValue = 0R
        Me.UdCorrectionControlC2.pdUoMinValue = 0R
        Me.UdCorrectionControlC2.psControlName = "UD correction 2"
        Me.UdCorrectionControlC2.pUdNominalValueLabelText = "Ud nominal voltage"
        Me.UdCorrectionControlC2.Size = New System.Drawing.Size(130, 25)
        Me.UdCorrectionControlC2.TabIndex = 285
        '
        'PiControllerControl3
        '
        Me.PiControllerControl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl3.Location = New System.Drawing.Point(336, 308)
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
        Me.PiControllerControl3.psControlName = "PI Controller 3"
        Me.PiControllerControl3.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl3.TabIndex = 202
        '
        'UdCorrectionControlC3
        '
        Me.UdCorrectionControlC3.Location = New System.Drawing.Point(767, 375)
        Me.UdCorrectionControlC3.Name = "UdCorrectionControlC3"
        Me.UdCorrectionControlC3.pbUdCorrectionActive = True
        Me.UdCorrectionControlC3.pbUserChangedControlSettings = False
        Me.UdCorrectionControlC3.pdMaxVoltValue = 11.0R
        Me.UdCorrectionControlC3.pdMinVoltValue = -11.0R
        Me.UdCorrectionControlC3.pdUdModuleValue = 0R
        Me.UdCorrectionControlC3.pdUdNominalValue = 0R
        Me.UdCorrectionControlC3.pdUoMaxValue = 0R
        Me.UdCorrectionControlC3.pdUoMinValue = 0R
        Me.UdCorrectionControlC3.psControlName = "UD correction 3"
        Me.UdCorrectionControlC3.pUdNominalValueLabelText = "Ud nominal voltage"
        Me.UdCorrectionControlC3.Size = New System.Drawing.Size(130, 25)
        Me.UdCorrectionControlC3.TabIndex = 285
        '
        'DifferenceMultiplierControlC1
        '
        Me.DifferenceMultiplierControlC1.Location = New System.Drawing.Point(122, 129)
        Me.DifferenceMultiplierControlC1.Name = "DifferenceMultiplierControlC1"
        Me.DifferenceMultiplierControlC1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControlC1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControlC1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControlC1.psControlName = "Multiplier"
        Me.DifferenceMultiplierControlC1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControlC1.TabIndex = 284
        '
        'DifferenceMultiplierControlC2
        '
        Me.DifferenceMultiplierControlC2.Location = New System.Drawing.Point(122, 276)
        Me.DifferenceMultiplierControlC2.Name = "DifferenceMultiplierControlC2"
        Me.DifferenceMultiplierControlC2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControlC2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControlC2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControlC2.psControlName = "Multiplier"
        Me.DifferenceMultiplierControlC2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControlC2.TabIndex = 283
        '
        'MinMaxControlAdder
        '
        Me.MinMaxControlAdder.Location = New System.Drawing.Point(763, 11)
        Me.MinMaxControlAdder.Name = "MinMaxControlAdder"
        Me.MinMaxControlAdder.pbUserChangedControlSettings = False
        Me.MinMaxControlAdder.pdMaxVoltValue = 11.0R
        Me.MinMaxControlAdder.pdMinVoltValue = -11.0R
        Me.MinMaxControlAdder.pdUoMaxValue = 10.0R
        Me.MinMaxControlAdder.pdUoMinValue = -10.0R
        Me.MinMaxControlAdder.psControlName = "Min/Max control"
        Me.MinMaxControlAdder.psMaxValueLabelText = "Max. value"
        Me.MinMaxControlAdder.psMinValueLabelText = "Min. value"
        Me.MinMaxControlAdder.Size = New System.Drawing.Size(130, 25)
        Me.MinMaxControlAdder.TabIndex = 414
        '
        'UdCorrectionControlC1
        '
        Me.UdCorrectionControlC1.Location = New System.Drawing.Point(767, 79)
        Me.UdCorrectionControlC1.Name = "UdCorrectionControlC1"
        Me.UdCorrectionControlC1.pbUdCorrectionActive = True
        Me.UdCorrectionControlC1.pbUserChangedControlSettings = False
        Me.UdCorrectionControlC1.pdMaxVoltValue = 11.0R
        Me.UdCorrectionControlC1.pdMinVoltValue = -11.0R
        Me.UdCorrectionControlC1.pdUdModuleValue = 0R
        Me.UdCorrectionControlC1.pdUdNominalValue = 0R
        Me.UdCorrectionControlC1.pdUoMaxValue = 0R
        Me.UdCorrectionControlC1.pdUoMinValue = 0R
        Me.UdCorrectionControlC1.psControlName = "UD correction 1"
        Me.UdCorrectionControlC1.pUdNominalValueLabelText = "Ud nominal voltage"
        Me.UdCorrectionControlC1.Size = New System.Drawing.Size(130, 25)
        Me.UdCorrectionControlC1.TabIndex = 285
        '
        'PiControllerControl1
        '
        Me.PiControllerControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl1.Location = New System.Drawing.Point(336, 14)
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
        Me.PiControllerControl1.psControlName = "PI Controller 1 "
        Me.PiControllerControl1.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl1.TabIndex = 204
        '
        'PwmControlVariableFrequenz_7_1
        '
        Me.PwmControlVariableFrequenz_7_1.Location = New System.Drawing.Point(242, 469)
        Me.PwmControlVariableFrequenz_7_1.Name = "PwmControlVariableFrequenz_7_1"
        Me.PwmControlVariableFrequenz_7_1.pbHighPresicionModeActive = False
        Me.PwmControlVariableFrequenz_7_1.pbModeEnable = True
        Me.PwmControlVariableFrequenz_7_1.pbUserChangedControlSettings = False
        Me.PwmControlVariableFrequenz_7_1.pdDeltaIThrOff = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdDeltaIThrOn = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOffResistorV1V4 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOffResistorV5 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOffResistorV6 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOffResistorV9V12 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOnResistorV1V4 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOnResistorV5 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOnResistorV6 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTGateOnResistorV9V12 = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdIGBTResistorMaxValue = 100.0R
        Me.PwmControlVariableFrequenz_7_1.pdMaxVoltValue = 11.0R
        Me.PwmControlVariableFrequenz_7_1.pdMinVoltValue = -11.0R
        Me.PwmControlVariableFrequenz_7_1.pdOutputFrequency = 20.0R
        Me.PwmControlVariableFrequenz_7_1.pdUoControllerBlockValue = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdUoMaxValue = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdUoMinValue = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdV5OnThreshold = 0.0R
        Me.PwmControlVariableFrequenz_7_1.pdV6OnThreshold = 0.0R
        Me.PwmControlVariableFrequenz_7_1.piBlockModeSelectedIndex = 0
        Me.PwmControlVariableFrequenz_7_1.piDeadtimeV1V4SelectedIndex = 3
        Me.PwmControlVariableFrequenz_7_1.piDeadtimeV5SelectedIndex = 3
        Me.PwmControlVariableFrequenz_7_1.piDeadtimeV6SelectedIndex = 3
        Me.PwmControlVariableFrequenz_7_1.piDeadtimeV9V12SelectedIndex = 3
        Me.PwmControlVariableFrequenz_7_1.piMco_Delta_I_CompInputMuxSelectedIndex = 0
        Me.PwmControlVariableFrequenz_7_1.piModeSelectedIndex = 0
        Me.PwmControlVariableFrequenz_7_1.piV5V6BlocktimeSelectedIndex = 0
        Me.PwmControlVariableFrequenz_7_1.psControlName = "PWM"
        Me.PwmControlVariableFrequenz_7_1.psDeadtimeV1V4SelectedItem = "1,0µSec"
        Me.PwmControlVariableFrequenz_7_1.psMco_Delta_I_CompInputMuxSelectedItem = "Disabled"
        Me.PwmControlVariableFrequenz_7_1.Size = New System.Drawing.Size(180, 25)
        Me.PwmControlVariableFrequenz_7_1.TabIndex = 402
        '
        'tabpg_InterlockConfiguration
        '
        Me.tabpg_InterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ExtensionModulesHeadline)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.tbo_WaterFlowInterlockDigitalFilterDelayValue)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.tbo_ElectricalInterlockDigitalFilterDelayValue)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_WaterFlowInterlocksDigitalFilter)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ElectricalInterlocksDigitalFilter)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValueHeadline)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ConditionalInterlockInfo)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.btn_WriteInterlockConfigurationIntoModuleRAM)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.chk_OptoExtensionModuleConnected)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValueRect)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ExtensionModulesRect)
        Me.tabpg_InterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_InterlockConfiguration.Name = "tabpg_InterlockConfiguration"
        Me.tabpg_InterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpg_InterlockConfiguration.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_InterlockConfiguration.TabIndex = 1
        Me.tabpg_InterlockConfiguration.Text = "Interlock configuration"
        '
        'lbl_ExtensionModulesHeadline
        '
        Me.lbl_ExtensionModulesHeadline.AutoSize = True
        Me.lbl_ExtensionModulesHeadline.Location = New System.Drawing.Point(850, 11)
        Me.lbl_ExtensionModulesHeadline.Name = "lbl_ExtensionModulesHeadline"
        Me.lbl_ExtensionModulesHeadline.Size = New System.Drawing.Size(95, 13)
        Me.lbl_ExtensionModulesHeadline.TabIndex = 655
        Me.lbl_ExtensionModulesHeadline.Text = "Extension modules"
        '
        'lbl_WaterFlowInterlocksDigitalFilter
        '
        Me.lbl_WaterFlowInterlocksDigitalFilter.AutoSize = True
        Me.lbl_WaterFlowInterlocksDigitalFilter.Location = New System.Drawing.Point(850, 137)
        Me.lbl_WaterFlowInterlocksDigitalFilter.Name = "lbl_WaterFlowInterlocksDigitalFilter"
        Me.lbl_WaterFlowInterlocksDigitalFilter.Size = New System.Drawing.Size(61, 13)
        Me.lbl_WaterFlowInterlocksDigitalFilter.TabIndex = 6
        Me.lbl_WaterFlowInterlocksDigitalFilter.Text = "Water Flow"
        '
        'lbl_ElectricalInterlocksDigitalFilter
        '
        Me.lbl_ElectricalInterlocksDigitalFilter.AutoSize = True
        Me.lbl_ElectricalInterlocksDigitalFilter.Location = New System.Drawing.Point(850, 115)
        Me.lbl_ElectricalInterlocksDigitalFilter.Name = "lbl_ElectricalInterlocksDigitalFilter"
        Me.lbl_ElectricalInterlocksDigitalFilter.Size = New System.Drawing.Size(50, 13)
        Me.lbl_ElectricalInterlocksDigitalFilter.TabIndex = 6
        Me.lbl_ElectricalInterlocksDigitalFilter.Text = "Electrical"
        '
        'lbl_DigitalFilterValueHeadline
        '
        Me.lbl_DigitalFilterValueHeadline.AutoSize = True
        Me.lbl_DigitalFilterValueHeadline.Location = New System.Drawing.Point(850, 91)
        Me.lbl_DigitalFilterValueHeadline.Name = "lbl_DigitalFilterValueHeadline"
        Me.lbl_DigitalFilterValueHeadline.Size = New System.Drawing.Size(87, 13)
        Me.lbl_DigitalFilterValueHeadline.TabIndex = 6
        Me.lbl_DigitalFilterValueHeadline.Text = "Digital filter value"
        '
        'cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit
        '
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.FormattingEnabled = True
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Items.AddRange(New Object() {"µs", "ms", "s"})
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Location = New System.Drawing.Point(1023, 134)
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Name = "cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit"
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Size = New System.Drawing.Size(61, 21)
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.TabIndex = 5
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(3, 5)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControl.pbCapturePendingInterlock = False
        Me.InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        Me.InterlocklistControl.pbInterlockComparatorValuePositive = False
        Me.InterlocklistControl.pbInterlockConnectedToTripline1 = False
        Me.InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
        Me.InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        Me.InterlocklistControl.pbInterlockNotMemorized = False
        Me.InterlocklistControl.pbInterlockNotPending = False
        Me.InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        Me.InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        Me.InterlocklistControl.pbThisModuleHasDigitalFilters = False
        Me.InterlocklistControl.pbUserChangedControlSettings = False
        Me.InterlocklistControl.piInterlockBitNumberForExternalControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForMainContactor = -1
        Me.InterlocklistControl.piInterlockBitNumberForModuleControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForPSS = -1
        Me.InterlocklistControl.piInterlockType = 0
        Me.InterlocklistControl.piMaxNumberOfTripLines = 1
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockNamePreFix = ""
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(844, 571)
        Me.InterlocklistControl.TabIndex = 4
        '
        'lbl_ConditionalInterlockInfo
        '
        Me.lbl_ConditionalInterlockInfo.AutoSize = True
        Me.lbl_ConditionalInterlockInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConditionalInterlockInfo.Location = New System.Drawing.Point(6, 589)
        Me.lbl_ConditionalInterlockInfo.Name = "lbl_ConditionalInterlockInfo"
        Me.lbl_ConditionalInterlockInfo.Size = New System.Drawing.Size(408, 15)
        Me.lbl_ConditionalInterlockInfo.TabIndex = 3
        Me.lbl_ConditionalInterlockInfo.Text = "A ""conditional"" interlock is not activated until the controller enable has been g" & _
            "ranted."
        '
        'btn_WriteInterlockConfigurationIntoModuleRAM
        '
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Location = New System.Drawing.Point(847, 255)
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Name = "btn_WriteInterlockConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Size = New System.Drawing.Size(247, 62)
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.TabIndex = 2
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Text = "Write Interlock Configuration into module RAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'chk_OptoExtensionModuleConnected
        '
        Me.chk_OptoExtensionModuleConnected.Location = New System.Drawing.Point(853, 28)
        Me.chk_OptoExtensionModuleConnected.Name = "chk_OptoExtensionModuleConnected"
        Me.chk_OptoExtensionModuleConnected.Size = New System.Drawing.Size(231, 42)
        Me.chk_OptoExtensionModuleConnected.TabIndex = 1
        Me.chk_OptoExtensionModuleConnected.Text = "Opto (FG660.13x) or electrical (FG66.77x) Extension Module  connected."
        Me.chk_OptoExtensionModuleConnected.UseVisualStyleBackColor = True
        '
        'lbl_DigitalFilterValueRect
        '
        Me.lbl_DigitalFilterValueRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DigitalFilterValueRect.Location = New System.Drawing.Point(847, 98)
        Me.lbl_DigitalFilterValueRect.Name = "lbl_DigitalFilterValueRect"
        Me.lbl_DigitalFilterValueRect.Size = New System.Drawing.Size(247, 62)
        Me.lbl_DigitalFilterValueRect.TabIndex = 654
        '
        'lbl_ExtensionModulesRect
        '
        Me.lbl_ExtensionModulesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtensionModulesRect.Location = New System.Drawing.Point(847, 17)
        Me.lbl_ExtensionModulesRect.Name = "lbl_ExtensionModulesRect"
        Me.lbl_ExtensionModulesRect.Size = New System.Drawing.Size(247, 59)
        Me.lbl_ExtensionModulesRect.TabIndex = 654
        '
        'tabpg_EnvironmentData
        '
        Me.tabpg_EnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label7)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_FieldToleranceBand)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorsHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label58)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label67)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label66)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label65)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label62)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label61)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label64)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_Info)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_VoltagesHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ThresholdHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label8)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label10)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label15)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_Name)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_posMeas)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorsRect)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedModule_SN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedExtensionModuleSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtensionModuleSN_Desc)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtensionModuleReadSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ICM_SN_Desc)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ReadSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersExpected)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersRead)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersRect)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_CrowbarFiringSig)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_AddTemperatureThresholdsToParameters)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_ReadTemperatureThresholds)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_WriteTemperatureThresholds)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_RegulatorTemperatureValueThreshold)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_FPGATemperatureValueThreshold)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_EnvironmentTemperatureValueThreshold)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_TempHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MiscHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label84)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label83)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label82)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label81)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label80)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_CopySerialNumbersAndModuleMDSToClipboard)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleStatus)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label9)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_D)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_C)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_B)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_A)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_PSSActive)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtControllerLock)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MainContactorClosed)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ControllerEnable)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_NoInterlock)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_PowerSupplyStatus)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_FPGATemperatureValue)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label22)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label23)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label24)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label25)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label27)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label28)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label29)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label6)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.PictureBox1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MiscRect)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_TempRect)
        Me.tabpg_EnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_EnvironmentData.Name = "tabpg_EnvironmentData"
        Me.tabpg_EnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpg_EnvironmentData.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_EnvironmentData.TabIndex = 0
        Me.tabpg_EnvironmentData.Text = "Environment data"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(609, 461)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 1)
        Me.Label7.TabIndex = 893
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(609, 448)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 28)
        Me.Label1.TabIndex = 892
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbo_FieldToleranceBand
        '
        Me.tbo_FieldToleranceBand.Location = New System.Drawing.Point(668, 453)
        Me.tbo_FieldToleranceBand.Name = "tbo_FieldToleranceBand"
        Me.tbo_FieldToleranceBand.Size = New System.Drawing.Size(37, 20)
        Me.tbo_FieldToleranceBand.TabIndex = 866
        Me.tbo_FieldToleranceBand.Text = "50"
        Me.tbo_FieldToleranceBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_ToleranceLine2
        '
        Me.lbl_ToleranceLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine2.Location = New System.Drawing.Point(686, 392)
        Me.lbl_ToleranceLine2.Name = "lbl_ToleranceLine2"
        Me.lbl_ToleranceLine2.Size = New System.Drawing.Size(1, 62)
        Me.lbl_ToleranceLine2.TabIndex = 891
        Me.lbl_ToleranceLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ToleranceLine1
        '
        Me.lbl_ToleranceLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine1.Location = New System.Drawing.Point(600, 475)
        Me.lbl_ToleranceLine1.Name = "lbl_ToleranceLine1"
        Me.lbl_ToleranceLine1.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine1.TabIndex = 890
        Me.lbl_ToleranceLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ToleranceLine5
        '
        Me.lbl_ToleranceLine5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine5.Location = New System.Drawing.Point(600, 448)
        Me.lbl_ToleranceLine5.Name = "lbl_ToleranceLine5"
        Me.lbl_ToleranceLine5.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine5.TabIndex = 889
        Me.lbl_ToleranceLine5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ToleranceLine4
        '
        Me.lbl_ToleranceLine4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine4.Location = New System.Drawing.Point(676, 419)
        Me.lbl_ToleranceLine4.Name = "lbl_ToleranceLine4"
        Me.lbl_ToleranceLine4.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine4.TabIndex = 888
        Me.lbl_ToleranceLine4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(234, 525)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 851
        Me.Label5.Text = "RC filtered"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ComparatorModuleMeasPosThresholdValue5
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Location = New System.Drawing.Point(600, 407)
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Name = "lbl_ComparatorModuleMeasPosThresholdValue5"
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.TabIndex = 828
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ToleranceLine3
        '
        Me.lbl_ToleranceLine3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine3.Location = New System.Drawing.Point(676, 392)
        Me.lbl_ToleranceLine3.Name = "lbl_ToleranceLine3"
        Me.lbl_ToleranceLine3.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine3.TabIndex = 881
        Me.lbl_ToleranceLine3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ComparatorsHeadline
        '
        Me.lbl_ComparatorsHeadline.AutoSize = True
        Me.lbl_ComparatorsHeadline.Location = New System.Drawing.Point(168, 315)
        Me.lbl_ComparatorsHeadline.Name = "lbl_ComparatorsHeadline"
        Me.lbl_ComparatorsHeadline.Size = New System.Drawing.Size(66, 13)
        Me.lbl_ComparatorsHeadline.TabIndex = 880
        Me.lbl_ComparatorsHeadline.Text = "Comparators"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(706, 456)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(22, 13)
        Me.Label58.TabIndex = 868
        Me.Label58.Text = "mV"
        '
        'lbl_ToleranceHeadline
        '
        Me.lbl_ToleranceHeadline.AutoSize = True
        Me.lbl_ToleranceHeadline.Location = New System.Drawing.Point(614, 438)
        Me.lbl_ToleranceHeadline.Name = "lbl_ToleranceHeadline"
        Me.lbl_ToleranceHeadline.Size = New System.Drawing.Size(70, 13)
        Me.lbl_ToleranceHeadline.TabIndex = 867
        Me.lbl_ToleranceHeadline.Text = "Tolerance + -"
        '
        'lbl_ComparatorNameCH5
        '
        Me.lbl_ComparatorNameCH5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH5.Location = New System.Drawing.Point(600, 329)
        Me.lbl_ComparatorNameCH5.Name = "lbl_ComparatorNameCH5"
        Me.lbl_ComparatorNameCH5.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH5.TabIndex = 878
        Me.lbl_ComparatorNameCH5.Text = "- - -"
        Me.lbl_ComparatorNameCH5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH4
        '
        Me.lbl_ComparatorNameCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH4.Location = New System.Drawing.Point(523, 329)
        Me.lbl_ComparatorNameCH4.Name = "lbl_ComparatorNameCH4"
        Me.lbl_ComparatorNameCH4.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH4.TabIndex = 877
        Me.lbl_ComparatorNameCH4.Text = "- - -"
        Me.lbl_ComparatorNameCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH3
        '
        Me.lbl_ComparatorNameCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH3.Location = New System.Drawing.Point(446, 329)
        Me.lbl_ComparatorNameCH3.Name = "lbl_ComparatorNameCH3"
        Me.lbl_ComparatorNameCH3.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH3.TabIndex = 876
        Me.lbl_ComparatorNameCH3.Text = "- - -"
        Me.lbl_ComparatorNameCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH2
        '
        Me.lbl_ComparatorNameCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH2.Location = New System.Drawing.Point(369, 329)
        Me.lbl_ComparatorNameCH2.Name = "lbl_ComparatorNameCH2"
        Me.lbl_ComparatorNameCH2.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH2.TabIndex = 875
        Me.lbl_ComparatorNameCH2.Text = "- - -"
        Me.lbl_ComparatorNameCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH1
        '
        Me.lbl_ComparatorNameCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH1.Location = New System.Drawing.Point(292, 329)
        Me.lbl_ComparatorNameCH1.Name = "lbl_ComparatorNameCH1"
        Me.lbl_ComparatorNameCH1.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH1.TabIndex = 874
        Me.lbl_ComparatorNameCH1.Text = "- - -"
        Me.lbl_ComparatorNameCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(600, 361)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(75, 16)
        Me.Label67.TabIndex = 873
        Me.Label67.Text = "CH 5"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(523, 361)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(75, 16)
        Me.Label66.TabIndex = 872
        Me.Label66.Text = "CH 4"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Location = New System.Drawing.Point(446, 361)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(75, 16)
        Me.Label65.TabIndex = 871
        Me.Label65.Text = "CH 3"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Location = New System.Drawing.Point(369, 361)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(75, 16)
        Me.Label62.TabIndex = 870
        Me.Label62.Text = "CH 2"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(292, 361)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(75, 16)
        Me.Label61.TabIndex = 869
        Me.Label61.Text = "CH 1"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(216, 441)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(74, 13)
        Me.Label64.TabIndex = 865
        Me.Label64.Text = "neg. set value"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ComparatorModuleNegThresholdSetValue4
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Location = New System.Drawing.Point(523, 435)
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Name = "lbl_ComparatorModuleNegThresholdSetValue4"
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue4.TabIndex = 864
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue3
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Location = New System.Drawing.Point(446, 435)
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Name = "lbl_ComparatorModuleNegThresholdSetValue3"
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue3.TabIndex = 863
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue2
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Location = New System.Drawing.Point(369, 435)
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Name = "lbl_ComparatorModuleNegThresholdSetValue2"
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue2.TabIndex = 862
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue1
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Location = New System.Drawing.Point(292, 435)
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Name = "lbl_ComparatorModuleNegThresholdSetValue1"
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue1.TabIndex = 861
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Info
        '
        Me.lbl_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(937, 592)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(150, 44)
        Me.lbl_Info.TabIndex = 857
        Me.lbl_Info.Text = "Italic values are informal only and can be changed on the Interlock configuration " & _
            "tab."
        '
        'lbl_VoltagesHeadline
        '
        Me.lbl_VoltagesHeadline.AutoSize = True
        Me.lbl_VoltagesHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoltagesHeadline.Location = New System.Drawing.Point(169, 484)
        Me.lbl_VoltagesHeadline.Name = "lbl_VoltagesHeadline"
        Me.lbl_VoltagesHeadline.Size = New System.Drawing.Size(117, 13)
        Me.lbl_VoltagesHeadline.TabIndex = 858
        Me.lbl_VoltagesHeadline.Text = "-- Voltages -------------------"
        '
        'lbl_ThresholdHeadline
        '
        Me.lbl_ThresholdHeadline.AutoSize = True
        Me.lbl_ThresholdHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThresholdHeadline.Location = New System.Drawing.Point(169, 372)
        Me.lbl_ThresholdHeadline.Name = "lbl_ThresholdHeadline"
        Me.lbl_ThresholdHeadline.Size = New System.Drawing.Size(119, 13)
        Me.lbl_ThresholdHeadline.TabIndex = 860
        Me.lbl_ThresholdHeadline.Text = "-- Thresholds ----------------"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(217, 386)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 859
        Me.Label8.Text = "pos. set value"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ComparatorModulePosThresholdSetValue4
        '
        Me.lbl_ComparatorModulePosThresholdSetValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue4.Location = New System.Drawing.Point(523, 379)
        Me.lbl_ComparatorModulePosThresholdSetValue4.Name = "lbl_ComparatorModulePosThresholdSetValue4"
        Me.lbl_ComparatorModulePosThresholdSetValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue4.TabIndex = 856
        Me.lbl_ComparatorModulePosThresholdSetValue4.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue3
        '
        Me.lbl_ComparatorModulePosThresholdSetValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue3.Location = New System.Drawing.Point(446, 379)
        Me.lbl_ComparatorModulePosThresholdSetValue3.Name = "lbl_ComparatorModulePosThresholdSetValue3"
        Me.lbl_ComparatorModulePosThresholdSetValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue3.TabIndex = 855
        Me.lbl_ComparatorModulePosThresholdSetValue3.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue2
        '
        Me.lbl_ComparatorModulePosThresholdSetValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue2.Location = New System.Drawing.Point(369, 379)
    End Sub

End Class
End Namespace
