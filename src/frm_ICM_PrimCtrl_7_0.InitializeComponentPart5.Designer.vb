Namespace Power_Config_Advanced

Partial Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()

        '
        'lbl_FlowMeterSettingsHeadline
        '
        Me.lbl_FlowMeterSettingsHeadline.Size = New System.Drawing.Size(112, 13)
        Me.lbl_FlowMeterSettingsHeadline.TabIndex = 661
        Me.lbl_FlowMeterSettingsHeadline.Text = "Flowmeter settings"
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(191, 46)
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.WaterMeasurementControl01.pbchk_ExpandControl = False
        Me.WaterMeasurementControl01.pbExpandControlPossible = True
        Me.WaterMeasurementControl01.pbLiveViewEnabled = False
        Me.WaterMeasurementControl01.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl01.pdLSBValue = 5.122274161577754E-09
        Me.WaterMeasurementControl01.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl01.pdValueToBeShownInLiveView = 0.0R
        Me.WaterMeasurementControl01.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl01.psControlName = "Waterflow Control 1"
        Me.WaterMeasurementControl01.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl01.TabIndex = 291
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(191, 223)
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl02.pbchk_ExpandControl = False
        Me.WaterMeasurementControl02.pbExpandControlPossible = True
        Me.WaterMeasurementControl02.pbLiveViewEnabled = False
        Me.WaterMeasurementControl02.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl02.pdLSBValue = 5.122274161577754E-09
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
        Me.lbl_FlowMeterSettingsRect.Location = New System.Drawing.Point(5, 14)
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
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'UserControl_DataStorage
        '
        Me.UserControl_DataStorage.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataStorage.Name = "UserControl_DataStorage"
        Me.UserControl_DataStorage.Size = New System.Drawing.Size(1100, 520)
        Me.UserControl_DataStorage.TabIndex = 0
        '
        'frm_ICM_PrimCtrl_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1164, 696)
        Me.Controls.Add(Me.tabctl_FunctionalityCollection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ICM_PrimCtrl_7_0"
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
        Me.tabpg_SPIHubCH1.ResumeLayout(False)
        Me.tabpg_SPIHubCH1.PerformLayout()
        Me.tabpg_SPIHubCH2.ResumeLayout(False)
        Me.tabpg_SPIHubCH2.PerformLayout()
        Me.tabpg_SPIHubCH3.ResumeLayout(False)
        Me.tabpg_SPIHubCH3.PerformLayout()
        Me.tabpg_SPIHubCH4.ResumeLayout(False)
        Me.tabpg_SPIHubCH4.PerformLayout()
        Me.tabpg_DataStorage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
