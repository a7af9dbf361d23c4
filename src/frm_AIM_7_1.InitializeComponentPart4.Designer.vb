Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AIM_7_1))
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogRegulatorTemperature
        '
        Me.lbl_AnalogRegulatorTemperature.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_AnalogRegulatorTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogRegulatorTemperature.Location = New System.Drawing.Point(290, 179)
        Me.lbl_AnalogRegulatorTemperature.Name = "lbl_AnalogRegulatorTemperature"
        Me.lbl_AnalogRegulatorTemperature.Size = New System.Drawing.Size(58, 20)
        Me.lbl_AnalogRegulatorTemperature.TabIndex = 0
        Me.lbl_AnalogRegulatorTemperature.Text = "- - -"
        Me.lbl_AnalogRegulatorTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(801, 224)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 0
        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(904, 294)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(904, 224)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos2_75V.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V_Text
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Location = New System.Drawing.Point(754, 276)
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Name = "lbl_ModuleDigitalPowerPos1_2V_Text"
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V_Text
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Location = New System.Drawing.Point(754, 298)
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Name = "lbl_ModuleDigitalPowerPos2_5V_Text"
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Text = "+2,5V"
        '
        'lbl_ModuleDigitalPowerPos3_3V_Text
        '
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Location = New System.Drawing.Point(863, 276)
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Name = "lbl_ModuleDigitalPowerPos3_3V_Text"
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Text = "+3,3V"
        '
        'lbl_ModuleDigitalPowerPos5_0V_Text
        '
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Location = New System.Drawing.Point(863, 298)
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Name = "lbl_ModuleDigitalPowerPos5_0V_Text"
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos12_0V_Text
        '
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Location = New System.Drawing.Point(757, 206)
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Name = "lbl_ModuleAnalogPowerPos12_0V_Text"
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Text = "+12,0V"
        '
        'lbl_ModuleAnalogPowerNeg12_0V_Text
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.AutoSize = True
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Location = New System.Drawing.Point(757, 228)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Name = "lbl_ModuleAnalogPowerNeg12_0V_Text"
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.TabIndex = 1
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Text = "-12,0V"
        '
        'lbl_ModuleAnalogPowerPos2_75V_Text
        '
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Location = New System.Drawing.Point(865, 226)
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Name = "lbl_ModuleAnalogPowerPos2_75V_Text"
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Text = "+2,75V"
        '
        'lbl_AnalogSupply
        '
        Me.lbl_AnalogSupply.AutoSize = True
        Me.lbl_AnalogSupply.Location = New System.Drawing.Point(753, 182)
        Me.lbl_AnalogSupply.Name = "lbl_AnalogSupply"
        Me.lbl_AnalogSupply.Size = New System.Drawing.Size(113, 13)
        Me.lbl_AnalogSupply.TabIndex = 1
        Me.lbl_AnalogSupply.Text = "Analog power supplies"
        '
        'lbl_DigitalSupply
        '
        Me.lbl_DigitalSupply.AutoSize = True
        Me.lbl_DigitalSupply.Location = New System.Drawing.Point(753, 255)
        Me.lbl_DigitalSupply.Name = "lbl_DigitalSupply"
        Me.lbl_DigitalSupply.Size = New System.Drawing.Size(109, 13)
        Me.lbl_DigitalSupply.TabIndex = 1
        Me.lbl_DigitalSupply.Text = "Digital power supplies"
        '
        'pb_ModuleImage
        '
        Me.pb_ModuleImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb_ModuleImage.Image = CType(resources.GetObject("pb_ModuleImage.Image"), System.Drawing.Image)
        Me.pb_ModuleImage.Location = New System.Drawing.Point(8, 17)
        Me.pb_ModuleImage.Name = "pb_ModuleImage"
        Me.pb_ModuleImage.Size = New System.Drawing.Size(720, 305)
        Me.pb_ModuleImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_ModuleImage.TabIndex = 2
        Me.pb_ModuleImage.TabStop = False
        '
        'lbl_ModuleNameRect
        '
        Me.lbl_ModuleNameRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ModuleNameRect.Location = New System.Drawing.Point(750, 26)
        Me.lbl_ModuleNameRect.Name = "lbl_ModuleNameRect"
        Me.lbl_ModuleNameRect.Size = New System.Drawing.Size(216, 38)
        Me.lbl_ModuleNameRect.TabIndex = 382
        '
        'lbl_StatusRect
        '
        Me.lbl_StatusRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_StatusRect.Location = New System.Drawing.Point(750, 74)
        Me.lbl_StatusRect.Name = "lbl_StatusRect"
        Me.lbl_StatusRect.Size = New System.Drawing.Size(216, 100)
        Me.lbl_StatusRect.TabIndex = 383
        '
        'lbl_AnalogSupplyRect
        '
        Me.lbl_AnalogSupplyRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_AnalogSupplyRect.Location = New System.Drawing.Point(750, 190)
        Me.lbl_AnalogSupplyRect.Name = "lbl_AnalogSupplyRect"
        Me.lbl_AnalogSupplyRect.Size = New System.Drawing.Size(216, 58)
        Me.lbl_AnalogSupplyRect.TabIndex = 384
        '
        'lbl_DigitalSupplyRect
        '
        Me.lbl_DigitalSupplyRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DigitalSupplyRect.Location = New System.Drawing.Point(750, 261)
        Me.lbl_DigitalSupplyRect.Name = "lbl_DigitalSupplyRect"
        Me.lbl_DigitalSupplyRect.Size = New System.Drawing.Size(216, 58)
        Me.lbl_DigitalSupplyRect.TabIndex = 385
        '
        'lbl_TemperaturesThresholdsRect
        '
        Me.lbl_TemperaturesThresholdsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TemperaturesThresholdsRect.Location = New System.Drawing.Point(976, 190)
        Me.lbl_TemperaturesThresholdsRect.Name = "lbl_TemperaturesThresholdsRect"
        Me.lbl_TemperaturesThresholdsRect.Size = New System.Drawing.Size(181, 129)
        Me.lbl_TemperaturesThresholdsRect.TabIndex = 386
        '
        'lbl_ComparatorsHeadline
        '
        Me.lbl_ComparatorsHeadline.AutoSize = True
        Me.lbl_ComparatorsHeadline.Location = New System.Drawing.Point(11, 329)
        Me.lbl_ComparatorsHeadline.Name = "lbl_ComparatorsHeadline"
        Me.lbl_ComparatorsHeadline.Size = New System.Drawing.Size(66, 13)
        Me.lbl_ComparatorsHeadline.TabIndex = 780
        Me.lbl_ComparatorsHeadline.Text = "Comparators"
        '
        'lbl_ComparatorsRect
        '
        Me.lbl_ComparatorsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorsRect.Location = New System.Drawing.Point(8, 336)
        Me.lbl_ComparatorsRect.Name = "lbl_ComparatorsRect"
        Me.lbl_ComparatorsRect.Size = New System.Drawing.Size(958, 251)
        Me.lbl_ComparatorsRect.TabIndex = 779
        '
        'lbl_SerialNumbersHeadline
        '
        Me.lbl_SerialNumbersHeadline.AutoSize = True
        Me.lbl_SerialNumbersHeadline.Location = New System.Drawing.Point(10, 590)
        Me.lbl_SerialNumbersHeadline.Name = "lbl_SerialNumbersHeadline"
        Me.lbl_SerialNumbersHeadline.Size = New System.Drawing.Size(78, 13)
        Me.lbl_SerialNumbersHeadline.TabIndex = 782
        Me.lbl_SerialNumbersHeadline.Text = "Serial Numbers"
        '
        'lbl_SerialNumbersRect
        '
        Me.lbl_SerialNumbersRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialNumbersRect.Location = New System.Drawing.Point(8, 598)
        Me.lbl_SerialNumbersRect.Name = "lbl_SerialNumbersRect"
        Me.lbl_SerialNumbersRect.Size = New System.Drawing.Size(958, 57)
        Me.lbl_SerialNumbersRect.TabIndex = 781
        '
        'tabctl_AnalogInterlockModule
        '
        Me.tabctl_AnalogInterlockModule.Controls.Add(Me.tab_EnvironmentData)
        Me.tabctl_AnalogInterlockModule.Controls.Add(Me.tab_InterlockConfiguration)
        Me.tabctl_AnalogInterlockModule.Controls.Add(Me.tab_ComparatorSettings)
        Me.tabctl_AnalogInterlockModule.Controls.Add(Me.tab_DACs)
        Me.tabctl_AnalogInterlockModule.Location = New System.Drawing.Point(12, 12)
        Me.tabctl_AnalogInterlockModule.Name = "tabctl_AnalogInterlockModule"
        Me.tabctl_AnalogInterlockModule.SelectedIndex = 0
        Me.tabctl_AnalogInterlockModule.Size = New System.Drawing.Size(1209, 687)
        Me.tabctl_AnalogInterlockModule.TabIndex = 0
        '
        'tab_ComparatorSettings
        '
        Me.tab_ComparatorSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_ComparatorSettings.Controls.Add(Me.pb_On_equal_Off)
        Me.tab_ComparatorSettings.Controls.Add(Me.pb_Off_greater_On)
        Me.tab_ComparatorSettings.Controls.Add(Me.pb_On_greater_Off)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_InfoComparator5To10)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_Comparator5To10)
        Me.tab_ComparatorSettings.Controls.Add(Me.btn_WriteComparatorSettingsIntoModuleRAM)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNameX6)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNameX5)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNameX4)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNameX3)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNameX2)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNameX1)
        Me.tab_ComparatorSettings.Controls.Add(Me.chk_ComparatorEnableX6)
        Me.tab_ComparatorSettings.Controls.Add(Me.chk_ComparatorEnableX5)
        Me.tab_ComparatorSettings.Controls.Add(Me.chk_ComparatorEnableX4)
        Me.tab_ComparatorSettings.Controls.Add(Me.chk_ComparatorEnableX3)
        Me.tab_ComparatorSettings.Controls.Add(Me.chk_ComparatorEnableX2)
        Me.tab_ComparatorSettings.Controls.Add(Me.chk_ComparatorEnableX1)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_NegThresholdSetValueXn)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorXnName)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_PosThresholdSetValueXn)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorX6)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorX5)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorX4)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorX3)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorX2)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueVX6)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueVX5)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueVX4)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueVX3)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueVX6)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueVX5)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueVX4)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueVX3)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueVX2)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueVX1)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueVX1)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueVX2)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_ComparatorX1)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorPosThresholdSetValueX6)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorPosThresholdSetValueX5)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorPosThresholdSetValueX4)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorPosThresholdSetValueX3)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorPosThresholdSetValueX2)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorNegThresholdSetValueX6)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorNegThresholdSetValueX5)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorNegThresholdSetValueX4)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorNegThresholdSetValueX3)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorNegThresholdSetValueX2)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorNegThresholdSetValueX1)
        Me.tab_ComparatorSettings.Controls.Add(Me.tbo_ComparatorPosThresholdSetValueX1)
        Me.tab_ComparatorSettings.Controls.Add(Me.lbl_Comparator5To10Rect)
        Me.tab_ComparatorSettings.Location = New System.Drawing.Point(4, 22)
        Me.tab_ComparatorSettings.Name = "tab_ComparatorSettings"
        Me.tab_ComparatorSettings.Size = New System.Drawing.Size(1201, 661)
        Me.tab_ComparatorSettings.TabIndex = 6
        Me.tab_ComparatorSettings.Text = "Comparators 5 to 10"
        '
        'pb_On_equal_Off
        '
        Me.pb_On_equal_Off.BackgroundImage = CType(resources.GetObject("pb_On_equal_Off.BackgroundImage"), System.Drawing.Image)
        Me.pb_On_equal_Off.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb_On_equal_Off.Location = New System.Drawing.Point(716, 311)
        Me.pb_On_equal_Off.Name = "pb_On_equal_Off"
        Me.pb_On_equal_Off.Size = New System.Drawing.Size(300, 170)
        Me.pb_On_equal_Off.TabIndex = 384
        Me.pb_On_equal_Off.TabStop = False
        '
        'pb_Off_greater_On
        '
        Me.pb_Off_greater_On.BackgroundImage = CType(resources.GetObject("pb_Off_greater_On.BackgroundImage"), System.Drawing.Image)
        Me.pb_Off_greater_On.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb_Off_greater_On.Location = New System.Drawing.Point(70, 311)
        Me.pb_Off_greater_On.Name = "pb_Off_greater_On"
        Me.pb_Off_greater_On.Size = New System.Drawing.Size(300, 170)
        Me.pb_Off_greater_On.TabIndex = 384
        Me.pb_Off_greater_On.TabStop = False
        '
        'pb_On_greater_Off
        '
        Me.pb_On_greater_Off.BackgroundImage = CType(resources.GetObject("pb_On_greater_Off.BackgroundImage"), System.Drawing.Image)
        Me.pb_On_greater_Off.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb_On_greater_Off.Location = New System.Drawing.Point(393, 311)
        Me.pb_On_greater_Off.Name = "pb_On_greater_Off"
        Me.pb_On_greater_Off.Size = New System.Drawing.Size(300, 170)
        Me.pb_On_greater_Off.TabIndex = 384
        Me.pb_On_greater_Off.TabStop = False
        '
        'lbl_InfoComparator5To10
        '
        Me.lbl_InfoComparator5To10.AutoSize = True
        Me.lbl_InfoComparator5To10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InfoComparator5To10.Location = New System.Drawing.Point(70, 247)
        Me.lbl_InfoComparator5To10.Name = "lbl_InfoComparator5To10"
        Me.lbl_InfoComparator5To10.Size = New System.Drawing.Size(380, 41)
        Me.lbl_InfoComparator5To10.TabIndex = 345
        Me.lbl_InfoComparator5To10.Text = "The comapartors on this tab page are located within the FPGA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The input vo" & _
            "ltage is meassured via HW-ADCs and processed inside the FPGA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T" & _
            "he corresponding filters can be found directly on the PCB. "
        '
        'lbl_Comparator5To10
        '
        Me.lbl_Comparator5To10.AutoSize = True
        Me.lbl_Comparator5To10.Location = New System.Drawing.Point(74, 40)
        Me.lbl_Comparator5To10.Name = "lbl_Comparator5To10"
        Me.lbl_Comparator5To10.Size = New System.Drawing.Size(97, 13)
        Me.lbl_Comparator5To10.TabIndex = 1
        Me.lbl_Comparator5To10.Text = "Comparator 5 to 10"
        '
        'btn_WriteComparatorSettingsIntoModuleRAM
        '
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Location = New System.Drawing.Point(806, 185)
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Name = "btn_WriteComparatorSettingsIntoModuleRAM"
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Size = New System.Drawing.Size(131, 54)
        Me.btn_WriteComparatorSettingsIntoModuleRAM.TabIndex = 24
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Text = "Write comparator settings into module RAM"
        Me.btn_WriteComparatorSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_ComparatorNameX6
        '
        Me.lbl_ComparatorNameX6.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorNameX6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameX6.Location = New System.Drawing.Point(176, 212)
        Me.lbl_ComparatorNameX6.Name = "lbl_ComparatorNameX6"
        Me.lbl_ComparatorNameX6.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorNameX6.TabIndex = 20
        Me.lbl_ComparatorNameX6.Text = " - - - "
        Me.lbl_ComparatorNameX6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameX5
        '
        Me.lbl_ComparatorNameX5.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorNameX5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameX5.Location = New System.Drawing.Point(176, 186)
        Me.lbl_ComparatorNameX5.Name = "lbl_ComparatorNameX5"
        Me.lbl_ComparatorNameX5.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorNameX5.TabIndex = 16
        Me.lbl_ComparatorNameX5.Text = " - - - "
        Me.lbl_ComparatorNameX5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameX4
        '
        Me.lbl_ComparatorNameX4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorNameX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameX4.Location = New System.Drawing.Point(176, 160)
        Me.lbl_ComparatorNameX4.Name = "lbl_ComparatorNameX4"
        Me.lbl_ComparatorNameX4.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorNameX4.TabIndex = 12
        Me.lbl_ComparatorNameX4.Text = " - - - "
        Me.lbl_ComparatorNameX4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameX3
        '
        Me.lbl_ComparatorNameX3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorNameX3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameX3.Location = New System.Drawing.Point(176, 134)
        Me.lbl_ComparatorNameX3.Name = "lbl_ComparatorNameX3"
        Me.lbl_ComparatorNameX3.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorNameX3.TabIndex = 8
        Me.lbl_ComparatorNameX3.Text = " - - - "
        Me.lbl_ComparatorNameX3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameX2
        '
        Me.lbl_ComparatorNameX2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorNameX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameX2.Location = New System.Drawing.Point(176, 108)
        Me.lbl_ComparatorNameX2.Name = "lbl_ComparatorNameX2"
        Me.lbl_ComparatorNameX2.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorNameX2.TabIndex = 4
        Me.lbl_ComparatorNameX2.Text = " - - - "
        Me.lbl_ComparatorNameX2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameX1
        '
        Me.lbl_ComparatorNameX1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorNameX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameX1.Location = New System.Drawing.Point(176, 82)
        Me.lbl_ComparatorNameX1.Name = "lbl_ComparatorNameX1"
        Me.lbl_ComparatorNameX1.Size = New System.Drawing.Size(210, 20)
        Me.lbl_ComparatorNameX1.TabIndex = 0
        Me.lbl_ComparatorNameX1.Text = " - - - "
        Me.lbl_ComparatorNameX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_ComparatorEnableX6
        '
        Me.chk_ComparatorEnableX6.AutoSize = True
        Me.chk_ComparatorEnableX6.Location = New System.Drawing.Point(647, 214)
        Me.chk_ComparatorEnableX6.Name = "chk_ComparatorEnableX6"
        Me.chk_ComparatorEnableX6.Size = New System.Drawing.Size(153, 17)
        Me.chk_ComparatorEnableX6.TabIndex = 23
        Me.chk_ComparatorEnableX6.Text = "Enable Comparator 10 (X6)"
        Me.chk_ComparatorEnableX6.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnableX5
        '
        Me.chk_ComparatorEnableX5.AutoSize = True
        Me.chk_ComparatorEnableX5.Location = New System.Drawing.Point(647, 188)
        Me.chk_ComparatorEnableX5.Name = "chk_ComparatorEnableX5"
        Me.chk_ComparatorEnableX5.Size = New System.Drawing.Size(147, 17)
        Me.chk_ComparatorEnableX5.TabIndex = 19
        Me.chk_ComparatorEnableX5.Text = "Enable Comparator 9 (X5)"
        Me.chk_ComparatorEnableX5.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnableX4
        '
        Me.chk_ComparatorEnableX4.AutoSize = True
        Me.chk_ComparatorEnableX4.Location = New System.Drawing.Point(647, 162)
        Me.chk_ComparatorEnableX4.Name = "chk_ComparatorEnableX4"
        Me.chk_ComparatorEnableX4.Size = New System.Drawing.Size(147, 17)
        Me.chk_ComparatorEnableX4.TabIndex = 15
        Me.chk_ComparatorEnableX4.Text = "Enable Comparator 8 (X4)"
        Me.chk_ComparatorEnableX4.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnableX3
        '
        Me.chk_ComparatorEnableX3.AutoSize = True
        Me.chk_ComparatorEnableX3.Location = New System.Drawing.Point(647, 136)
        Me.chk_ComparatorEnableX3.Name = "chk_ComparatorEnableX3"
        Me.chk_ComparatorEnableX3.Size = New System.Drawing.Size(147, 17)
        Me.chk_ComparatorEnableX3.TabIndex = 11
        Me.chk_ComparatorEnableX3.Text = "Enable Comparator 7 (X3)"
        Me.chk_ComparatorEnableX3.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnableX2
        '
        Me.chk_ComparatorEnableX2.AutoSize = True
        Me.chk_ComparatorEnableX2.Location = New System.Drawing.Point(647, 110)
        Me.chk_ComparatorEnableX2.Name = "chk_ComparatorEnableX2"
        Me.chk_ComparatorEnableX2.Size = New System.Drawing.Size(147, 17)
        Me.chk_ComparatorEnableX2.TabIndex = 7
        Me.chk_ComparatorEnableX2.Text = "Enable Comparator 6 (X2)"
        Me.chk_ComparatorEnableX2.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnableX1
        '
        Me.chk_ComparatorEnableX1.AutoSize = True
        Me.chk_ComparatorEnableX1.Location = New System.Drawing.Point(647, 84)
        Me.chk_ComparatorEnableX1.Name = "chk_ComparatorEnableX1"
        Me.chk_ComparatorEnableX1.Size = New System.Drawing.Size(147, 17)
        Me.chk_ComparatorEnableX1.TabIndex = 3
        Me.chk_ComparatorEnableX1.Text = "Enable Comparator 5 (X1)"
        Me.chk_ComparatorEnableX1.UseVisualStyleBackColor = True
        '
        'lbl_NegThresholdSetValueXn
        '
        Me.lbl_NegThresholdSetValueXn.Location = New System.Drawing.Point(524, 63)
        Me.lbl_NegThresholdSetValueXn.Name = "lbl_NegThresholdSetValueXn"
        Me.lbl_NegThresholdSetValueXn.Size = New System.Drawing.Size(122, 16)
        Me.lbl_NegThresholdSetValueXn.TabIndex = 341
        Me.lbl_NegThresholdSetValueXn.Text = "OFF threshold set value"
        '
        'lbl_ComparatorXnName
        '
        Me.lbl_ComparatorXnName.Location = New System.Drawing.Point(176, 63)
        Me.lbl_ComparatorXnName.Name = "lbl_ComparatorXnName"
        Me.lbl_ComparatorXnName.Size = New System.Drawing.Size(120, 16)
        Me.lbl_ComparatorXnName.TabIndex = 336
        Me.lbl_ComparatorXnName.Text = "Compartor Name"
        '
        'lbl_PosThresholdSetValueXn
        '
        Me.lbl_PosThresholdSetValueXn.Location = New System.Drawing.Point(390, 63)
        Me.lbl_PosThresholdSetValueXn.Name = "lbl_PosThresholdSetValueXn"
        Me.lbl_PosThresholdSetValueXn.Size = New System.Drawing.Size(120, 16)
        Me.lbl_PosThresholdSetValueXn.TabIndex = 336
        Me.lbl_PosThresholdSetValueXn.Text = "ON threshold set value"
        '
        'lbl_ComparatorX6
        '
        Me.lbl_ComparatorX6.AutoSize = True
        Me.lbl_ComparatorX6.Location = New System.Drawing.Point(73, 215)
        Me.lbl_ComparatorX6.Name = "lbl_ComparatorX6"
        Me.lbl_ComparatorX6.Size = New System.Drawing.Size(98, 13)
        Me.lbl_ComparatorX6.TabIndex = 1
        Me.lbl_ComparatorX6.Text = "Comparator 10 (X6)"
        '
        'lbl_ComparatorX5
        '
        Me.lbl_ComparatorX5.AutoSize = True
        Me.lbl_ComparatorX5.Location = New System.Drawing.Point(73, 189)
        Me.lbl_ComparatorX5.Name = "lbl_ComparatorX5"
        Me.lbl_ComparatorX5.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ComparatorX5.TabIndex = 1
        Me.lbl_ComparatorX5.Text = "Comparator 9 (X5)"
        '
        'lbl_ComparatorX4
        '
        Me.lbl_ComparatorX4.AutoSize = True
        Me.lbl_ComparatorX4.Location = New System.Drawing.Point(73, 163)
        Me.lbl_ComparatorX4.Name = "lbl_ComparatorX4"
        Me.lbl_ComparatorX4.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ComparatorX4.TabIndex = 1
        Me.lbl_ComparatorX4.Text = "Comparator 8 (X4)"
        '
        'lbl_ComparatorX3
        '
        Me.lbl_ComparatorX3.AutoSize = True
        Me.lbl_ComparatorX3.Location = New System.Drawing.Point(73, 137)
        Me.lbl_ComparatorX3.Name = "lbl_ComparatorX3"
        Me.lbl_ComparatorX3.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ComparatorX3.TabIndex = 1
        Me.lbl_ComparatorX3.Text = "Comparator 7 (X3)"
        '
        'lbl_ComparatorX2
        '
        Me.lbl_ComparatorX2.AutoSize = True
        Me.lbl_ComparatorX2.Location = New System.Drawing.Point(73, 111)
        Me.lbl_ComparatorX2.Name = "lbl_ComparatorX2"
        Me.lbl_ComparatorX2.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ComparatorX2.TabIndex = 1
        Me.lbl_ComparatorX2.Text = "Comparator 6 (X2)"
        '
        'lbl_ComparatorPosThresholdSetValueVX6
        '
        Me.lbl_ComparatorPosThresholdSetValueVX6.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueVX6.Location = New System.Drawing.Point(495, 215)
        Me.lbl_ComparatorPosThresholdSetValueVX6.Name = "lbl_ComparatorPosThresholdSetValueVX6"
        Me.lbl_ComparatorPosThresholdSetValueVX6.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueVX6.TabIndex = 1
        Me.lbl_ComparatorPosThresholdSetValueVX6.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueVX5
        '
        Me.lbl_ComparatorPosThresholdSetValueVX5.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueVX5.Location = New System.Drawing.Point(495, 189)
        Me.lbl_ComparatorPosThresholdSetValueVX5.Name = "lbl_ComparatorPosThresholdSetValueVX5"
        Me.lbl_ComparatorPosThresholdSetValueVX5.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueVX5.TabIndex = 1
        Me.lbl_ComparatorPosThresholdSetValueVX5.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueVX4
        '
        Me.lbl_ComparatorPosThresholdSetValueVX4.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueVX4.Location = New System.Drawing.Point(495, 163)
        Me.lbl_ComparatorPosThresholdSetValueVX4.Name = "lbl_ComparatorPosThresholdSetValueVX4"
        Me.lbl_ComparatorPosThresholdSetValueVX4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueVX4.TabIndex = 1
        Me.lbl_ComparatorPosThresholdSetValueVX4.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueVX3
        '
        Me.lbl_ComparatorPosThresholdSetValueVX3.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueVX3.Location = New System.Drawing.Point(495, 137)
        Me.lbl_ComparatorPosThresholdSetValueVX3.Name = "lbl_ComparatorPosThresholdSetValueVX3"
        Me.lbl_ComparatorPosThresholdSetValueVX3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueVX3.TabIndex = 1
        Me.lbl_ComparatorPosThresholdSetValueVX3.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueVX6
        '
        Me.lbl_ComparatorNegThresholdSetValueVX6.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueVX6.Location = New System.Drawing.Point(628, 215)
        Me.lbl_ComparatorNegThresholdSetValueVX6.Name = "lbl_ComparatorNegThresholdSetValueVX6"
        Me.lbl_ComparatorNegThresholdSetValueVX6.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueVX6.TabIndex = 1
        Me.lbl_ComparatorNegThresholdSetValueVX6.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueVX5
        '
        Me.lbl_ComparatorNegThresholdSetValueVX5.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueVX5.Location = New System.Drawing.Point(628, 189)
        Me.lbl_ComparatorNegThresholdSetValueVX5.Name = "lbl_ComparatorNegThresholdSetValueVX5"
        Me.lbl_ComparatorNegThresholdSetValueVX5.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueVX5.TabIndex = 1
        Me.lbl_ComparatorNegThresholdSetValueVX5.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueVX4
        '
        Me.lbl_ComparatorNegThresholdSetValueVX4.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueVX4.Location = New System.Drawing.Point(628, 163)
        Me.lbl_ComparatorNegThresholdSetValueVX4.Name = "lbl_ComparatorNegThresholdSetValueVX4"
        Me.lbl_ComparatorNegThresholdSetValueVX4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueVX4.TabIndex = 1
        Me.lbl_ComparatorNegThresholdSetValueVX4.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueVX3
        '
        Me.lbl_ComparatorNegThresholdSetValueVX3.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueVX3.Location = New System.Drawing.Point(628, 137)
        Me.lbl_ComparatorNegThresholdSetValueVX3.Name = "lbl_ComparatorNegThresholdSetValueVX3"
        Me.lbl_ComparatorNegThresholdSetValueVX3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueVX3.TabIndex = 1
        Me.lbl_ComparatorNegThresholdSetValueVX3.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueVX2
        '
        Me.lbl_ComparatorNegThresholdSetValueVX2.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueVX2.Location = New System.Drawing.Point(628, 111)
        Me.lbl_ComparatorNegThresholdSetValueVX2.Name = "lbl_ComparatorNegThresholdSetValueVX2"
        Me.lbl_ComparatorNegThresholdSetValueVX2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueVX2.TabIndex = 1
        Me.lbl_ComparatorNegThresholdSetValueVX2.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueVX1
        '
        Me.lbl_ComparatorNegThresholdSetValueVX1.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueVX1.Location = New System.Drawing.Point(628, 85)
        Me.lbl_ComparatorNegThresholdSetValueVX1.Name = "lbl_ComparatorNegThresholdSetValueVX1"
        Me.lbl_ComparatorNegThresholdSetValueVX1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueVX1.TabIndex = 1
        Me.lbl_ComparatorNegThresholdSetValueVX1.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueVX1
        '
        Me.lbl_ComparatorPosThresholdSetValueVX1.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueVX1.Location = New System.Drawing.Point(494, 85)
        Me.lbl_ComparatorPosThresholdSetValueVX1.Name = "lbl_ComparatorPosThresholdSetValueVX1"
        Me.lbl_ComparatorPosThresholdSetValueVX1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueVX1.TabIndex = 1
        Me.lbl_ComparatorPosThresholdSetValueVX1.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueVX2
        '
        Me.lbl_ComparatorPosThresholdSetValueVX2.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueVX2.Location = New System.Drawing.Point(495, 111)
        Me.lbl_ComparatorPosThresholdSetValueVX2.Name = "lbl_ComparatorPosThresholdSetValueVX2"
        Me.lbl_ComparatorPosThresholdSetValueVX2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueVX2.TabIndex = 1
        Me.lbl_ComparatorPosThresholdSetValueVX2.Text = "V"
        '
        'lbl_ComparatorX1
        '
        Me.lbl_ComparatorX1.AutoSize = True
        Me.lbl_ComparatorX1.Location = New System.Drawing.Point(73, 85)
        Me.lbl_ComparatorX1.Name = "lbl_ComparatorX1"
        Me.lbl_ComparatorX1.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ComparatorX1.TabIndex = 1
        Me.lbl_ComparatorX1.Text = "Comparator 5 (X1)"
        '
        'tbo_ComparatorPosThresholdSetValueX6
        '
        Me.tbo_ComparatorPosThresholdSetValueX6.Location = New System.Drawing.Point(393, 212)
        Me.tbo_ComparatorPosThresholdSetValueX6.Name = "tbo_ComparatorPosThresholdSetValueX6"
        Me.tbo_ComparatorPosThresholdSetValueX6.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValueX6.TabIndex = 21
        '
        'tbo_ComparatorPosThresholdSetValueX5
        '
        Me.tbo_ComparatorPosThresholdSetValueX5.Location = New System.Drawing.Point(393, 186)
        Me.tbo_ComparatorPosThresholdSetValueX5.Name = "tbo_ComparatorPosThresholdSetValueX5"
        Me.tbo_ComparatorPosThresholdSetValueX5.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValueX5.TabIndex = 17
        '
        'tbo_ComparatorPosThresholdSetValueX4
        '
        Me.tbo_ComparatorPosThresholdSetValueX4.Location = New System.Drawing.Point(393, 160)
        Me.tbo_ComparatorPosThresholdSetValueX4.Name = "tbo_ComparatorPosThresholdSetValueX4"
        Me.tbo_ComparatorPosThresholdSetValueX4.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValueX4.TabIndex = 13
        '
        'tbo_ComparatorPosThresholdSetValueX3
        '
        Me.tbo_ComparatorPosThresholdSetValueX3.Location = New System.Drawing.Point(393, 134)
        Me.tbo_ComparatorPosThresholdSetValueX3.Name = "tbo_ComparatorPosThresholdSetValueX3"
        Me.tbo_ComparatorPosThresholdSetValueX3.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValueX3.TabIndex = 9
        '
        'tbo_ComparatorPosThresholdSetValueX2
        '
        Me.tbo_ComparatorPosThresholdSetValueX2.Location = New System.Drawing.Point(393, 108)
        Me.tbo_ComparatorPosThresholdSetValueX2.Name = "tbo_ComparatorPosThresholdSetValueX2"
        Me.tbo_ComparatorPosThresholdSetValueX2.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValueX2.TabIndex = 5
        '
        'tbo_ComparatorNegThresholdSetValueX6
        '
        Me.tbo_ComparatorNegThresholdSetValueX6.Location = New System.Drawing.Point(527, 212)
        Me.tbo_ComparatorNegThresholdSetValueX6.Name = "tbo_ComparatorNegThresholdSetValueX6"
        Me.tbo_ComparatorNegThresholdSetValueX6.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValueX6.TabIndex = 22
        '
        'tbo_ComparatorNegThresholdSetValueX5
        '
        Me.tbo_ComparatorNegThresholdSetValueX5.Location = New System.Drawing.Point(527, 186)
        Me.tbo_ComparatorNegThresholdSetValueX5.Name = "tbo_ComparatorNegThresholdSetValueX5"
        Me.tbo_ComparatorNegThresholdSetValueX5.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValueX5.TabIndex = 18
        '
        'tbo_ComparatorNegThresholdSetValueX4
        '
        Me.tbo_ComparatorNegThresholdSetValueX4.Location = New System.Drawing.Point(527, 160)
        Me.tbo_ComparatorNegThresholdSetValueX4.Name = "tbo_ComparatorNegThresholdSetValueX4"
        Me.tbo_ComparatorNegThresholdSetValueX4.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValueX4.TabIndex = 14
        '
        'tbo_ComparatorNegThresholdSetValueX3
        '
        Me.tbo_ComparatorNegThresholdSetValueX3.Location = New System.Drawing.Point(527, 134)
        Me.tbo_ComparatorNegThresholdSetValueX3.Name = "tbo_ComparatorNegThresholdSetValueX3"
        Me.tbo_ComparatorNegThresholdSetValueX3.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValueX3.TabIndex = 10
        '
        'tbo_ComparatorNegThresholdSetValueX2
        '
        Me.tbo_ComparatorNegThresholdSetValueX2.Location = New System.Drawing.Point(527, 108)
        Me.tbo_ComparatorNegThresholdSetValueX2.Name = "tbo_ComparatorNegThresholdSetValueX2"
        Me.tbo_ComparatorNegThresholdSetValueX2.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValueX2.TabIndex = 6
        '
        'tbo_ComparatorNegThresholdSetValueX1
        '
        Me.tbo_ComparatorNegThresholdSetValueX1.Location = New System.Drawing.Point(527, 82)
        Me.tbo_ComparatorNegThresholdSetValueX1.Name = "tbo_ComparatorNegThresholdSetValueX1"
        Me.tbo_ComparatorNegThresholdSetValueX1.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValueX1.TabIndex = 2
        '
        'tbo_ComparatorPosThresholdSetValueX1
        '
        Me.tbo_ComparatorPosThresholdSetValueX1.Location = New System.Drawing.Point(393, 82)
        Me.tbo_ComparatorPosThresholdSetValueX1.Name = "tbo_ComparatorPosThresholdSetValueX1"
        Me.tbo_ComparatorPosThresholdSetValueX1.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValueX1.TabIndex = 1
        '
        'lbl_Comparator5To10Rect
        '
        Me.lbl_Comparator5To10Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator5To10Rect.Location = New System.Drawing.Point(70, 46)
        Me.lbl_Comparator5To10Rect.Name = "lbl_Comparator5To10Rect"
        Me.lbl_Comparator5To10Rect.Size = New System.Drawing.Size(731, 192)
        Me.lbl_Comparator5To10Rect.TabIndex = 383
        '
        'tab_DACs
        '
        Me.tab_DACs.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_DACs.Controls.Add(Me.lbl_DAC1Desc2)
        Me.tab_DACs.Controls.Add(Me.Label4lbl_DAC2Desc2)
        Me.tab_DACs.Controls.Add(Me.lbl_DAC3Desc2)
        Me.tab_DACs.Controls.Add(Me.lbl_DAC4Desc2)
        Me.tab_DACs.Controls.Add(Me.pb_DACs)
        Me.tab_DACs.Controls.Add(Me.MuxControlDAC3)
        Me.tab_DACs.Controls.Add(Me.MuxControlDAC1)
        Me.tab_DACs.Controls.Add(Me.MuxControlDAC2)
        Me.tab_DACs.Controls.Add(Me.MuxControlDAC4)
        Me.tab_DACs.Controls.Add(Me.btn_WriteDACSettingsIntoModuleRAM)
        Me.tab_DACs.Controls.Add(Me.lbl_DACGain)
        Me.tab_DACs.Controls.Add(Me.lbl_DACSettings)
        Me.tab_DACs.Controls.Add(Me.lbl_DACOffset)
        Me.tab_DACs.Controls.Add(Me.tbo_DACGain4)
        Me.tab_DACs.Controls.Add(Me.tbo_DACGain3)
        Me.tab_DACs.Controls.Add(Me.tbo_DACGain1)
        Me.tab_DACs.Controls.Add(Me.tbo_DACGain2)
        Me.tab_DACs.Controls.Add(Me.lbl_DACOffsetV2)
        Me.tab_DACs.Controls.Add(Me.lbl_DACOffsetV3)
        Me.tab_DACs.Controls.Add(Me.lbl_DACOffsetV4)
        Me.tab_DACs.Controls.Add(Me.lbl_DACOffsetV1)
        Me.tab_DACs.Controls.Add(Me.tbo_DACOffset4)
        Me.tab_DACs.Controls.Add(Me.tbo_DACOffset3)
        Me.tab_DACs.Controls.Add(Me.tbo_DACOffset1)
        Me.tab_DACs.Controls.Add(Me.tbo_DACOffset2)
        Me.tab_DACs.Controls.Add(Me.lbl_DAC4)
        Me.tab_DACs.Controls.Add(Me.lbl_DAC3)
        Me.tab_DACs.Controls.Add(Me.lbl_DAC2)
        Me.tab_DACs.Controls.Add(Me.lbl_DAC1)
        Me.tab_DACs.Controls.Add(Me.lbl_DACMultiplexer)
        Me.tab_DACs.Controls.Add(Me.lbl_DACSettingsRect)
        Me.tab_DACs.Location = New System.Drawing.Point(4, 22)
        Me.tab_DACs.Name = "tab_DACs"
        Me.tab_DACs.Size = New System.Drawing.Size(1201, 661)
        Me.tab_DACs.TabIndex = 8
        Me.tab_DACs.Text = "DACs"
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(136, 150)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 300
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(300, 25)
        Me.MuxControlDAC4.TabIndex = 9
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(136, 102)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 300
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(300, 25)
        Me.MuxControlDAC2.TabIndex = 3
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(136, 78)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 300
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(300, 25)
        Me.MuxControlDAC1.TabIndex = 0
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(136, 126)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 300
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(300, 25)
        Me.MuxControlDAC3.TabIndex = 6
        '
        'btn_WriteDACSettingsIntoModuleRAM
        '
        Me.btn_WriteDACSettingsIntoModuleRAM.Location = New System.Drawing.Point(599, 125)
        Me.btn_WriteDACSettingsIntoModuleRAM.Name = "btn_WriteDACSettingsIntoModuleRAM"
        Me.btn_WriteDACSettingsIntoModuleRAM.Size = New System.Drawing.Size(131, 54)
        Me.btn_WriteDACSettingsIntoModuleRAM.TabIndex = 12
        Me.btn_WriteDACSettingsIntoModuleRAM.Text = "Write DAC settings into module RAM"
        Me.btn_WriteDACSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_DACGain
        '
        Me.lbl_DACGain.AutoSize = True
        Me.lbl_DACGain.Location = New System.Drawing.Point(544, 62)
        Me.lbl_DACGain.Name = "lbl_DACGain"
        Me.lbl_DACGain.Size = New System.Drawing.Size(29, 13)
        Me.lbl_DACGain.TabIndex = 324
        Me.lbl_DACGain.Text = "Gain"
        '
        'lbl_DACSettings
        '
        Me.lbl_DACSettings.AutoSize = True
        Me.lbl_DACSettings.Location = New System.Drawing.Point(33, 34)
        Me.lbl_DACSettings.Name = "lbl_DACSettings"
        Me.lbl_DACSettings.Size = New System.Drawing.Size(70, 13)
        Me.lbl_DACSettings.TabIndex = 325
        Me.lbl_DACSettings.Text = "DAC Settings"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.AutoSize = True
        Me.lbl_DACOffset.Location = New System.Drawing.Point(456, 62)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(35, 13)
        Me.lbl_DACOffset.TabIndex = 326
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain4
        '
        Me.tbo_DACGain4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain4.Location = New System.Drawing.Point(532, 152)
        Me.tbo_DACGain4.Name = "tbo_DACGain4"
        Me.tbo_DACGain4.Size = New System.Drawing.Size(52, 20)
    End Sub

End Class
End Namespace
