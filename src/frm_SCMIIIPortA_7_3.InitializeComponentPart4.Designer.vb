Imports System.ComponentModel
Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TabHighspeedConfiguartion
        '
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label104)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label103)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label102)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label85)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ReceivedHighSpeedData)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_StartUSIRescan)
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
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label176)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label105)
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
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label81)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label70)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label80)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label60)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Slave2Master_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI2)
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
        Me.TabHighspeedConfiguartion.Size = New System.Drawing.Size(1252, 587)
        Me.TabHighspeedConfiguartion.TabIndex = 3
        Me.TabHighspeedConfiguartion.Text = "USI Highspeed Configuration"
        '
        'HighspeedInputMuxControl1
        '
        Me.HighspeedInputMuxControl1.Location = New System.Drawing.Point(25, 155)
        Me.HighspeedInputMuxControl1.Name = "HighspeedInputMuxControl1"
        Me.HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl1.TabIndex = 319
        '
        'HighspeedOutputMuxControl1
        '
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(248, 393)
        Me.HighspeedOutputMuxControl1.Name = "HighspeedOutputMuxControl1"
        Me.HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl1.TabIndex = 320
        '
        'HighSpeedReturnChannelPreMuxOut1
        '
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(25, 393)
        Me.HighSpeedReturnChannelPreMuxOut1.Name = "HighSpeedReturnChannelPreMuxOut1"
        Me.HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut1.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut1.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut1.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut1.TabIndex = 322
        '
        'HighSpeedReturnChannelPreMuxOut2
        '
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(25, 436)
        Me.HighSpeedReturnChannelPreMuxOut2.Name = "HighSpeedReturnChannelPreMuxOut2"
        Me.HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut2.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut2.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut2.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut2.TabIndex = 321
        '
        'HighspeedInputMuxControl2
        '
        Me.HighspeedInputMuxControl2.Location = New System.Drawing.Point(25, 195)
        Me.HighspeedInputMuxControl2.Name = "HighspeedInputMuxControl2"
        Me.HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl2.TabIndex = 328
        '
        'HighspeedOutputMuxControl2
        '
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(248, 436)
        Me.HighspeedOutputMuxControl2.Name = "HighspeedOutputMuxControl2"
        Me.HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl2.TabIndex = 327
        '
        'HighspeedInputMuxControl3
        '
        Me.HighspeedInputMuxControl3.Location = New System.Drawing.Point(25, 235)
        Me.HighspeedInputMuxControl3.Name = "HighspeedInputMuxControl3"
        Me.HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl3.TabIndex = 326
        '
        'HighspeedOutputMuxControl3
        '
        Me.HighspeedOutputMuxControl3.Location = New System.Drawing.Point(248, 477)
        Me.HighspeedOutputMuxControl3.Name = "HighspeedOutputMuxControl3"
        Me.HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl3.TabIndex = 325
        '
        'HighspeedInputMuxControl4
        '
        Me.HighspeedInputMuxControl4.Location = New System.Drawing.Point(25, 275)
        Me.HighspeedInputMuxControl4.Name = "HighspeedInputMuxControl4"
        Me.HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl4.TabIndex = 323
        '
        'HighspeedOutputMuxControl4
        '
        Me.HighspeedOutputMuxControl4.Location = New System.Drawing.Point(248, 522)
        Me.HighspeedOutputMuxControl4.Name = "HighspeedOutputMuxControl4"
        Me.HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl4.TabIndex = 324
        '
        'BtB_SlaveToMasterMuxControl1
        '
        Me.BtB_SlaveToMasterMuxControl1.Location = New System.Drawing.Point(847, 335)
        Me.BtB_SlaveToMasterMuxControl1.Name = "BtB_SlaveToMasterMuxControl1"
        Me.BtB_SlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl1.TabIndex = 334
        '
        'BtB_ADCSlaveToMasterMuxControl1
        '
        Me.BtB_ADCSlaveToMasterMuxControl1.Location = New System.Drawing.Point(624, 335)
        Me.BtB_ADCSlaveToMasterMuxControl1.Name = "BtB_ADCSlaveToMasterMuxControl1"
        Me.BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl1.TabIndex = 333
        '
        'BtB_ADCSlaveToMasterMuxControl2
        '
        Me.BtB_ADCSlaveToMasterMuxControl2.Location = New System.Drawing.Point(624, 378)
        Me.BtB_ADCSlaveToMasterMuxControl2.Name = "BtB_ADCSlaveToMasterMuxControl2"
        Me.BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl2.TabIndex = 335
        '
        'BtB_SlaveToMasterMuxControl2
        '
        Me.BtB_SlaveToMasterMuxControl2.Location = New System.Drawing.Point(847, 378)
        Me.BtB_SlaveToMasterMuxControl2.Name = "BtB_SlaveToMasterMuxControl2"
        Me.BtB_SlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl2.TabIndex = 338
        '
        'BtB_SlaveToMasterMuxControl3
        '
        Me.BtB_SlaveToMasterMuxControl3.Location = New System.Drawing.Point(847, 419)
        Me.BtB_SlaveToMasterMuxControl3.Name = "BtB_SlaveToMasterMuxControl3"
        Me.BtB_SlaveToMasterMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl3.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl3.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl3.TabIndex = 337
        '
        'BtB_SlaveToMasterMuxControl4
        '
        Me.BtB_SlaveToMasterMuxControl4.Location = New System.Drawing.Point(847, 464)
        Me.BtB_SlaveToMasterMuxControl4.Name = "BtB_SlaveToMasterMuxControl4"
        Me.BtB_SlaveToMasterMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl4.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl4.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl4.TabIndex = 336
        '
        'BtB_MasterToSlaveMuxControl1
        '
        Me.BtB_MasterToSlaveMuxControl1.Location = New System.Drawing.Point(847, 97)
        Me.BtB_MasterToSlaveMuxControl1.Name = "BtB_MasterToSlaveMuxControl1"
        Me.BtB_MasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl1.TabIndex = 402
        '
        'BtB_ADCMasterToSlaveMuxControl1
        '
        Me.BtB_ADCMasterToSlaveMuxControl1.Location = New System.Drawing.Point(624, 97)
        Me.BtB_ADCMasterToSlaveMuxControl1.Name = "BtB_ADCMasterToSlaveMuxControl1"
        Me.BtB_ADCMasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl1.TabIndex = 401
        '
        'BtB_ADCMasterToSlaveMuxControl2
        '
        Me.BtB_ADCMasterToSlaveMuxControl2.Location = New System.Drawing.Point(624, 140)
        Me.BtB_ADCMasterToSlaveMuxControl2.Name = "BtB_ADCMasterToSlaveMuxControl2"
        Me.BtB_ADCMasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl2.TabIndex = 403
        '
        'BtB_MasterToSlaveMuxControl2
        '
        Me.BtB_MasterToSlaveMuxControl2.Location = New System.Drawing.Point(847, 140)
        Me.BtB_MasterToSlaveMuxControl2.Name = "BtB_MasterToSlaveMuxControl2"
        Me.BtB_MasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl2.TabIndex = 406
        '
        'BtB_MasterToSlaveMuxControl3
        '
        Me.BtB_MasterToSlaveMuxControl3.Location = New System.Drawing.Point(847, 181)
        Me.BtB_MasterToSlaveMuxControl3.Name = "BtB_MasterToSlaveMuxControl3"
        Me.BtB_MasterToSlaveMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl3.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl3.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl3.TabIndex = 405
        '
        'BtB_MasterToSlaveMuxControl4
        '
        Me.BtB_MasterToSlaveMuxControl4.Location = New System.Drawing.Point(847, 226)
        Me.BtB_MasterToSlaveMuxControl4.Name = "BtB_MasterToSlaveMuxControl4"
        Me.BtB_MasterToSlaveMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl4.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl4.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl4.TabIndex = 404
        '
        'btn_WrHS_Param
        '
        Me.btn_WrHS_Param.Location = New System.Drawing.Point(541, 536)
        Me.btn_WrHS_Param.Name = "btn_WrHS_Param"
        Me.btn_WrHS_Param.Size = New System.Drawing.Size(123, 46)
        Me.btn_WrHS_Param.TabIndex = 580
        Me.btn_WrHS_Param.Text = "Write HS param"
        Me.btn_WrHS_Param.UseVisualStyleBackColor = True
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(22, 54)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 574
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data channel to the USI number"
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Black
        Me.Label196.Enabled = False
        Me.Label196.Location = New System.Drawing.Point(5, 98)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(591, 1)
        Me.Label196.TabIndex = 573
        Me.Label196.Text = "Label60"
        '
        'Label195
        '
        Me.Label195.BackColor = System.Drawing.Color.Black
        Me.Label195.Enabled = False
        Me.Label195.Location = New System.Drawing.Point(5, 314)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(591, 1)
        Me.Label195.TabIndex = 572
        Me.Label195.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI2
        '
        Me.btn_DefineHS_DummyModuleUSI2.Location = New System.Drawing.Point(272, 54)
        Me.btn_DefineHS_DummyModuleUSI2.Name = "btn_DefineHS_DummyModuleUSI2"
        Me.btn_DefineHS_DummyModuleUSI2.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI2.TabIndex = 571
        Me.btn_DefineHS_DummyModuleUSI2.Text = "Slave USI 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI2.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(846, 212)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(164, 13)
        Me.Label144.TabIndex = 569
        Me.Label144.Text = "Board to board output lower word"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(844, 168)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(166, 13)
        Me.Label145.TabIndex = 570
        Me.Label145.Text = "Board to board output upper word"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(846, 125)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(164, 13)
        Me.Label172.TabIndex = 567
        Me.Label172.Text = "Board to board output lower word"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(844, 79)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(166, 13)
        Me.Label173.TabIndex = 568
        Me.Label173.Text = "Board to board output upper word"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(846, 450)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(164, 13)
        Me.Label58.TabIndex = 565
        Me.Label58.Text = "Board to board output lower word"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(844, 406)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(166, 13)
        Me.Label143.TabIndex = 566
        Me.Label143.Text = "Board to board output upper word"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(633, 278)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(428, 26)
        Me.Label111.TabIndex = 564
        Me.Label111.Text = "Below is defined which internal data should be send over High Speed from this modu" &
    "le to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another one which is connected over X37 as a MASTER module."
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(846, 363)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(164, 13)
        Me.Label108.TabIndex = 562
        Me.Label108.Text = "Board to board output lower word"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(844, 319)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(166, 13)
        Me.Label109.TabIndex = 563
        Me.Label109.Text = "Board to board output upper word"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.Location = New System.Drawing.Point(1106, 402)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(53, 25)
        Me.Label191.TabIndex = 560
        Me.Label191.Text = "X37"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.Location = New System.Drawing.Point(1106, 161)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(53, 25)
        Me.Label192.TabIndex = 561
        Me.Label192.Text = "X10"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(631, 41)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(428, 26)
        Me.Label219.TabIndex = 559
        Me.Label219.Text = "Below is defined which internal data should be send over High Speed from this modu" &
    "le to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another one which is connected over X10 as a SLAVE module."
        '
        'lbl_USIHighSpeedConfiguration_BoradToBoardConnection
        '
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.AutoSize = True
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Location = New System.Drawing.Point(629, 6)
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Name = "lbl_USIHighSpeedConfiguration_BoradToBoardConnection"
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Size = New System.Drawing.Size(334, 25)
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.TabIndex = 558
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Text = "Board to board USI connection"
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(602, -70)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 620)
        Me.Label107.TabIndex = 557
        Me.Label107.Text = "Label33"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(22, 327)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(219, 39)
        Me.Label106.TabIndex = 556
        Me.Label106.Text = "Below is defined which intenal data should " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be connected to which outgoing HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (USI Slave 1 or 2). "
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Black
        Me.Label104.Enabled = False
        Me.Label104.Location = New System.Drawing.Point(209, 287)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(35, 2)
        Me.Label104.TabIndex = 554
        Me.Label104.Text = "Label60"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(209, 207)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 553
        Me.Label103.Text = "Label60"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Black
        Me.Label102.Enabled = False
        Me.Label102.Location = New System.Drawing.Point(209, 247)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(35, 2)
        Me.Label102.TabIndex = 552
        Me.Label102.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(209, 167)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 551
        Me.Label85.Text = "Label60"
        '
        'lbl_ReceivedHighSpeedData
        '
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(22, 107)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 550
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "should be connected to which internal HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (A-D). "
        '
        'lbl_USIHighSpeedConfiguration_ClassicUSIConnection
        '
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.AutoSize = True
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Location = New System.Drawing.Point(3, 6)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Name = "lbl_USIHighSpeedConfiguration_ClassicUSIConnection"
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Size = New System.Drawing.Size(456, 25)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.TabIndex = 517
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Text = "Classic USI connection lower row (Slaves)"
        '
        'btn_StartUSIRescan
        '
        Me.btn_StartUSIRescan.Location = New System.Drawing.Point(1012, 522)
        Me.btn_StartUSIRescan.Name = "btn_StartUSIRescan"
        Me.btn_StartUSIRescan.Size = New System.Drawing.Size(177, 59)
        Me.btn_StartUSIRescan.TabIndex = 429
        Me.btn_StartUSIRescan.Text = "Start USI rescan on SCM"
        Me.btn_StartUSIRescan.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.Color.Black
        Me.Label152.Enabled = False
        Me.Label152.Location = New System.Drawing.Point(809, 107)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(20, 2)
        Me.Label152.TabIndex = 428
        Me.Label152.Text = "Label60"
        '
        'Label153
        '
        Me.Label153.BackColor = System.Drawing.Color.Black
        Me.Label153.Enabled = False
        Me.Label153.Location = New System.Drawing.Point(827, 105)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(6, 6)
        Me.Label153.TabIndex = 427
        Me.Label153.Text = "Label153"
        '
        'Label154
        '
        Me.Label154.BackColor = System.Drawing.Color.Black
        Me.Label154.Enabled = False
        Me.Label154.Location = New System.Drawing.Point(827, 189)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(6, 6)
        Me.Label154.TabIndex = 426
        Me.Label154.Text = "Label154"
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.Black
        Me.Label155.Enabled = False
        Me.Label155.Location = New System.Drawing.Point(827, 149)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(6, 6)
        Me.Label155.TabIndex = 425
        Me.Label155.Text = "Label155"
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.Black
        Me.Label156.Enabled = False
        Me.Label156.Location = New System.Drawing.Point(829, 238)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(20, 2)
        Me.Label156.TabIndex = 424
        Me.Label156.Text = "Label60"
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.Black
        Me.Label157.Enabled = False
        Me.Label157.Location = New System.Drawing.Point(829, 191)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(20, 2)
        Me.Label157.TabIndex = 422
        Me.Label157.Text = "Label60"
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.Black
        Me.Label158.Enabled = False
        Me.Label158.Location = New System.Drawing.Point(810, 151)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(20, 2)
        Me.Label158.TabIndex = 423
        Me.Label158.Text = "Label60"
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.Black
        Me.Label159.Enabled = False
        Me.Label159.Location = New System.Drawing.Point(829, 108)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(2, 130)
        Me.Label159.TabIndex = 421
        Me.Label159.Text = "Label33"
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.Black
        Me.Label160.Enabled = False
        Me.Label160.Location = New System.Drawing.Point(1032, 238)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(10, 2)
        Me.Label160.TabIndex = 419
        Me.Label160.Text = "Label59"
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.Black
        Me.Label161.Enabled = False
        Me.Label161.Location = New System.Drawing.Point(1033, 153)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(10, 2)
        Me.Label161.TabIndex = 420
        Me.Label161.Text = "Label59"
        '
        'Label162
        '
        Me.Label162.BackColor = System.Drawing.Color.Black
        Me.Label162.Enabled = False
        Me.Label162.Location = New System.Drawing.Point(1031, 193)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(10, 2)
        Me.Label162.TabIndex = 418
        Me.Label162.Text = "Label60"
        '
        'Label163
        '
        Me.Label163.BackColor = System.Drawing.Color.Black
        Me.Label163.Enabled = False
        Me.Label163.Location = New System.Drawing.Point(1032, 108)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(10, 2)
        Me.Label163.TabIndex = 417
        Me.Label163.Text = "Label60"
        '
        'btn_SendingHS_B2B_Master2Slave_USI6
        '
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Location = New System.Drawing.Point(1061, 203)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Name = "btn_SendingHS_B2B_Master2Slave_USI6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.TabIndex = 415
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Text = "Master to Slave USI 6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_B2B_Master2Slave_USI5
        '
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Location = New System.Drawing.Point(1061, 119)
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Name = "btn_SendingHS_B2B_Master2Slave_USI5"
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Master2Slave_USI5.TabIndex = 416
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Text = "Master to Slave USI 5"
        Me.btn_SendingHS_B2B_Master2Slave_USI5.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.BackColor = System.Drawing.Color.Black
        Me.Label164.Enabled = False
        Me.Label164.Location = New System.Drawing.Point(1040, 221)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(2, 17)
        Me.Label164.TabIndex = 413
        Me.Label164.Text = "Label36"
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.Black
        Me.Label165.Enabled = False
        Me.Label165.Location = New System.Drawing.Point(1041, 136)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(2, 17)
        Me.Label165.TabIndex = 414
        Me.Label165.Text = "Label36"
        '
        'Label166
        '
        Me.Label166.BackColor = System.Drawing.Color.Black
        Me.Label166.Enabled = False
        Me.Label166.Location = New System.Drawing.Point(1040, 221)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(20, 2)
        Me.Label166.TabIndex = 411
        Me.Label166.Text = "Label37"
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.Black
        Me.Label167.Enabled = False
        Me.Label167.Location = New System.Drawing.Point(1041, 136)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(20, 2)
        Me.Label167.TabIndex = 412
        Me.Label167.Text = "Label37"
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.Black
        Me.Label168.Enabled = False
        Me.Label168.Location = New System.Drawing.Point(1040, 193)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(2, 19)
        Me.Label168.TabIndex = 409
        Me.Label168.Text = "Label33"
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.Black
        Me.Label169.Enabled = False
        Me.Label169.Location = New System.Drawing.Point(1040, 210)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(20, 2)
        Me.Label169.TabIndex = 407
        Me.Label169.Text = "Label34"
        '
        'Label170
        '
        Me.Label170.BackColor = System.Drawing.Color.Black
        Me.Label170.Enabled = False
        Me.Label170.Location = New System.Drawing.Point(1041, 108)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(2, 19)
        Me.Label170.TabIndex = 410
        Me.Label170.Text = "Label33"
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.Black
        Me.Label171.Enabled = False
        Me.Label171.Location = New System.Drawing.Point(1041, 125)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(20, 2)
        Me.Label171.TabIndex = 408
        Me.Label171.Text = "Label34"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(633, 79)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(82, 13)
        Me.Label176.TabIndex = 396
        Me.Label176.Text = "ADC Multiplexer"
        '
        'btn_SendingHS_USI1
        '
        Me.btn_SendingHS_USI1.Enabled = False
        Me.btn_SendingHS_USI1.Location = New System.Drawing.Point(462, 413)
        Me.btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
        Me.btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI1.TabIndex = 390
        Me.btn_SendingHS_USI1.Text = "Slave USI 1"
        Me.btn_SendingHS_USI1.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Black
        Me.Label105.Enabled = False
        Me.Label105.Location = New System.Drawing.Point(809, 345)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(20, 2)
        Me.Label105.TabIndex = 389
        Me.Label105.Text = "Label60"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Black
        Me.Label92.Enabled = False
        Me.Label92.Location = New System.Drawing.Point(826, 343)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(6, 6)
        Me.Label92.TabIndex = 382
        Me.Label92.Text = "Label92"
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Black
        Me.Label93.Enabled = False
        Me.Label93.Location = New System.Drawing.Point(827, 427)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(6, 6)
        Me.Label93.TabIndex = 381
        Me.Label93.Text = "Label93"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Black
        Me.Label94.Enabled = False
        Me.Label94.Location = New System.Drawing.Point(827, 387)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(6, 6)
        Me.Label94.TabIndex = 380
        Me.Label94.Text = "Label94"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Black
        Me.Label95.Enabled = False
        Me.Label95.Location = New System.Drawing.Point(828, 476)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(20, 2)
        Me.Label95.TabIndex = 379
        Me.Label95.Text = "Label60"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Black
        Me.Label96.Enabled = False
        Me.Label96.Location = New System.Drawing.Point(828, 429)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 2)
        Me.Label96.TabIndex = 376
        Me.Label96.Text = "Label60"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Black
        Me.Label97.Enabled = False
        Me.Label97.Location = New System.Drawing.Point(809, 389)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(20, 2)
        Me.Label97.TabIndex = 377
        Me.Label97.Text = "Label60"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(210, 402)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(20, 2)
        Me.Label98.TabIndex = 378
        Me.Label98.Text = "Label60"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Black
        Me.Label99.Enabled = False
        Me.Label99.Location = New System.Drawing.Point(829, 346)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(2, 130)
        Me.Label99.TabIndex = 375
        Me.Label99.Text = "Label33"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(228, 400)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 374
        Me.Label91.Text = "Label91"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(228, 484)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(6, 6)
        Me.Label90.TabIndex = 373
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(228, 444)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 372
        Me.Label89.Text = "Label89"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Black
        Me.Label83.Enabled = False
        Me.Label83.Location = New System.Drawing.Point(1032, 476)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(10, 2)
        Me.Label83.TabIndex = 369
        Me.Label83.Text = "Label59"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(433, 533)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(10, 2)
        Me.Label71.TabIndex = 368
        Me.Label71.Text = "Label59"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Black
        Me.Label82.Enabled = False
        Me.Label82.Location = New System.Drawing.Point(1033, 391)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(10, 2)
        Me.Label82.TabIndex = 371
        Me.Label82.Text = "Label59"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(434, 448)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 2)
        Me.Label59.TabIndex = 370
        Me.Label59.Text = "Label59"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Black
        Me.Label88.Enabled = False
        Me.Label88.Location = New System.Drawing.Point(230, 533)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 2)
        Me.Label88.TabIndex = 362
        Me.Label88.Text = "Label60"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(230, 486)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 363
        Me.Label87.Text = "Label60"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(211, 446)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(20, 2)
        Me.Label86.TabIndex = 360
        Me.Label86.Text = "Label60"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Black
        Me.Label81.Enabled = False
        Me.Label81.Location = New System.Drawing.Point(1031, 431)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(10, 2)
        Me.Label81.TabIndex = 366
        Me.Label81.Text = "Label60"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Black
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(432, 488)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(10, 2)
        Me.Label70.TabIndex = 367
        Me.Label70.Text = "Label60"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Black
        Me.Label80.Enabled = False
        Me.Label80.Location = New System.Drawing.Point(1032, 346)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(10, 2)
        Me.Label80.TabIndex = 364
        Me.Label80.Text = "Label60"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(433, 403)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 2)
        Me.Label60.TabIndex = 365
        Me.Label60.Text = "Label60"
        '
        'btn_SendingHS_B2B_Slave2Master_USI6
        '
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Location = New System.Drawing.Point(1061, 441)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Name = "btn_SendingHS_B2B_Slave2Master_USI6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.TabIndex = 357
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Text = "Slave to Master USI 6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_USI2
        '
        Me.btn_SendingHS_USI2.Enabled = False
        Me.btn_SendingHS_USI2.Location = New System.Drawing.Point(462, 499)
        Me.btn_SendingHS_USI2.Name = "btn_SendingHS_USI2"
        Me.btn_SendingHS_USI2.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI2.TabIndex = 356
        Me.btn_SendingHS_USI2.Text = "Slave USI 2"
        Me.btn_SendingHS_USI2.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_B2B_Slave2Master_USI5
        '
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Location = New System.Drawing.Point(1061, 357)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Name = "btn_SendingHS_B2B_Slave2Master_USI5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.TabIndex = 359
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Text = "Slave to Master USI 5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(1040, 459)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 17)
        Me.Label79.TabIndex = 353
        Me.Label79.Text = "Label36"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(441, 516)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 17)
        Me.Label69.TabIndex = 354
        Me.Label69.Text = "Label36"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Black
        Me.Label78.Enabled = False
        Me.Label78.Location = New System.Drawing.Point(1041, 374)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(2, 17)
        Me.Label78.TabIndex = 355
        Me.Label78.Text = "Label36"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(442, 431)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 352
        Me.Label61.Text = "Label36"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Black
        Me.Label77.Enabled = False
        Me.Label77.Location = New System.Drawing.Point(1040, 459)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(20, 2)
        Me.Label77.TabIndex = 349
        Me.Label77.Text = "Label37"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(441, 516)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 2)
        Me.Label68.TabIndex = 348
        Me.Label68.Text = "Label37"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Black
        Me.Label76.Enabled = False
        Me.Label76.Location = New System.Drawing.Point(1041, 374)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(20, 2)
        Me.Label76.TabIndex = 351
        Me.Label76.Text = "Label37"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Black
        Me.Label75.Enabled = False
        Me.Label75.Location = New System.Drawing.Point(1040, 431)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(2, 19)
        Me.Label75.TabIndex = 343
        Me.Label75.Text = "Label33"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(442, 431)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 350
        Me.Label62.Text = "Label37"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(441, 488)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 19)
        Me.Label67.TabIndex = 344
        Me.Label67.Text = "Label33"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Black
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(1040, 448)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(20, 2)
        Me.Label74.TabIndex = 340
        Me.Label74.Text = "Label34"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Enabled = False
        Me.Label84.Location = New System.Drawing.Point(230, 404)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(2, 129)
        Me.Label84.TabIndex = 347
        Me.Label84.Text = "Label33"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Black
        Me.Label73.Enabled = False
        Me.Label73.Location = New System.Drawing.Point(1041, 346)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(2, 19)
        Me.Label73.TabIndex = 346
        Me.Label73.Text = "Label33"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(441, 505)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 2)
        Me.Label66.TabIndex = 339
        Me.Label66.Text = "Label34"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Black
        Me.Label72.Enabled = False
        Me.Label72.Location = New System.Drawing.Point(1041, 363)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(20, 2)
        Me.Label72.TabIndex = 341
        Me.Label72.Text = "Label34"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(442, 403)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 345
        Me.Label64.Text = "Label33"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(442, 420)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 342
        Me.Label65.Text = "Label34"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
    End Sub

End Class
End Namespace
