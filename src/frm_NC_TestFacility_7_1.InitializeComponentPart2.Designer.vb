Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Data.SqlClient

Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Drawing.Imaging

Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html


Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements ISendModuleConfiguration


#Region "< Initialize form >"
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart2()
    Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(frm_NC_TestFacility_7_1))
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputAdderC3_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettings_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputAdderC2_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutPutC3_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutPutC2_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP129_71_48_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP089_71_48_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP129_71_48_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP089_71_48_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DiffC3)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DiffC2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CurValC3)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CurValC2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC3_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC3_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputC2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC2_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC2_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP079_71_48_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ToFSP079_71_48_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DiffC1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputC1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lvl_SetValue_B_V)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValue_A_V)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosingSec)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnablesSec)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lcl_ChargingTimeForTheCapacitorBankSec)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueB)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueA)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_WriteControllerConfigurationIntoModuleRAM)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC1_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CurValC1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputAdderC1_2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValC1_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutPutC1_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrActualValueInputC1_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrActualValueInputC2_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrActualValueInputC3_1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrCtrlValue_C3)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrCtrlValue_C2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrOutputC3)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrOutputC2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrOutputC1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_TimeSettingsHeadline)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_TimeSettingsRect)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValueSettingsHeadline)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValueSettingsRect)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControlC3)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.PiControllerControl2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.PiControllerControl3)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControlC1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControlC2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.PiControllerControl1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.UdCorrectionControlC2)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.UdCorrectionControlC3)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.MinMaxControlAdder)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.UdCorrectionControlC1)
    Me.tabpg_ControllerConfiguration.Controls.Add(Me.PwmControlVariableFrequenz_7_1)
    Me.tabpg_ControllerConfiguration.Location = New System.Drawing.Point(4, 22)
    Me.tabpg_ControllerConfiguration.Name = "tabpg_ControllerConfiguration"
    Me.tabpg_ControllerConfiguration.Size = New System.Drawing.Size(1112, 649)
    Me.tabpg_ControllerConfiguration.TabIndex = 2
    Me.tabpg_ControllerConfiguration.Text = "Controller configuration"
    '
    'MuxControlSetValuePWM1
    '
    Me.MuxControlSetValuePWM1.Location = New System.Drawing.Point(13, 469)
    Me.MuxControlSetValuePWM1.Name = "MuxControlSetValuePWM1"
    Me.MuxControlSetValuePWM1.pbExpandControlButtonVisible = False
    Me.MuxControlSetValuePWM1.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlSetValuePWM1.pbUserChangedControlSettings = False
    Me.MuxControlSetValuePWM1.piControlLargeWidth = 220
    Me.MuxControlSetValuePWM1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 170
    Me.MuxControlSetValuePWM1.psControlName = "Multiplexer"
    Me.MuxControlSetValuePWM1.Size = New System.Drawing.Size(170, 25)
    Me.MuxControlSetValuePWM1.TabIndex = 209
    '
    'MuxControlSetValuePWM3
    '
    Me.MuxControlSetValuePWM3.Location = New System.Drawing.Point(13, 562)
    Me.MuxControlSetValuePWM3.Name = "MuxControlSetValuePWM3"
    Me.MuxControlSetValuePWM3.pbExpandControlButtonVisible = False
    Me.MuxControlSetValuePWM3.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlSetValuePWM3.pbUserChangedControlSettings = False
    Me.MuxControlSetValuePWM3.piControlLargeWidth = 200
    Me.MuxControlSetValuePWM3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 170
    Me.MuxControlSetValuePWM3.psControlName = "Multiplexer"
    Me.MuxControlSetValuePWM3.Size = New System.Drawing.Size(170, 25)
    Me.MuxControlSetValuePWM3.TabIndex = 209
    '
    'MuxControlSetValuePWM2
    '
    Me.MuxControlSetValuePWM2.Location = New System.Drawing.Point(13, 517)
    Me.MuxControlSetValuePWM2.Name = "MuxControlSetValuePWM2"
    Me.MuxControlSetValuePWM2.pbExpandControlButtonVisible = False
    Me.MuxControlSetValuePWM2.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlSetValuePWM2.pbUserChangedControlSettings = False
    Me.MuxControlSetValuePWM2.piControlLargeWidth = 200
    Me.MuxControlSetValuePWM2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 170
    Me.MuxControlSetValuePWM2.psControlName = "Multiplexer"
    Me.MuxControlSetValuePWM2.Size = New System.Drawing.Size(170, 25)
    Me.MuxControlSetValuePWM2.TabIndex = 209
    '
    'MuxControlSetValueC1
    '
    Me.MuxControlSetValueC1.Location = New System.Drawing.Point(13, 14)
    Me.MuxControlSetValueC1.Name = "MuxControlSetValueC1"
    Me.MuxControlSetValueC1.pbExpandControlButtonVisible = False
    Me.MuxControlSetValueC1.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlSetValueC1.pbUserChangedControlSettings = False
    Me.MuxControlSetValueC1.piControlLargeWidth = 250
    Me.MuxControlSetValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 190
    Me.MuxControlSetValueC1.psControlName = "Multiplexer"
    Me.MuxControlSetValueC1.Size = New System.Drawing.Size(190, 25)
    Me.MuxControlSetValueC1.TabIndex = 142
    '
    'MuxControlSetValueC2
    '
    Me.MuxControlSetValueC2.Location = New System.Drawing.Point(13, 161)
    Me.MuxControlSetValueC2.Name = "MuxControlSetValueC2"
    Me.MuxControlSetValueC2.pbExpandControlButtonVisible = False
    Me.MuxControlSetValueC2.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlSetValueC2.pbUserChangedControlSettings = False
    Me.MuxControlSetValueC2.piControlLargeWidth = 250
    Me.MuxControlSetValueC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 190
    Me.MuxControlSetValueC2.psControlName = "Multiplexer"
    Me.MuxControlSetValueC2.Size = New System.Drawing.Size(190, 25)
    Me.MuxControlSetValueC2.TabIndex = 140
    '
    'MuxControlSetValueC3
    '
    Me.MuxControlSetValueC3.Location = New System.Drawing.Point(13, 309)
    Me.MuxControlSetValueC3.Name = "MuxControlSetValueC3"
    Me.MuxControlSetValueC3.pbExpandControlButtonVisible = False
    Me.MuxControlSetValueC3.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlSetValueC3.pbUserChangedControlSettings = False
    Me.MuxControlSetValueC3.piControlLargeWidth = 250
    Me.MuxControlSetValueC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 190
    Me.MuxControlSetValueC3.psControlName = "Multiplexer"
    Me.MuxControlSetValueC3.Size = New System.Drawing.Size(190, 25)
    Me.MuxControlSetValueC3.TabIndex = 140
    '
    'MuxControlActualValueC1
    '
    Me.MuxControlActualValueC1.Location = New System.Drawing.Point(13, 72)
    Me.MuxControlActualValueC1.Name = "MuxControlActualValueC1"
    Me.MuxControlActualValueC1.pbExpandControlButtonVisible = False
    Me.MuxControlActualValueC1.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlActualValueC1.pbUserChangedControlSettings = False
    Me.MuxControlActualValueC1.piControlLargeWidth = 230
    Me.MuxControlActualValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 190
    Me.MuxControlActualValueC1.psControlName = "Multiplexer"
    Me.MuxControlActualValueC1.Size = New System.Drawing.Size(190, 25)
    Me.MuxControlActualValueC1.TabIndex = 192
    '
    'MuxControlActualValueC2
    '
    Me.MuxControlActualValueC2.Location = New System.Drawing.Point(13, 220)
    Me.MuxControlActualValueC2.Name = "MuxControlActualValueC2"
    Me.MuxControlActualValueC2.pbExpandControlButtonVisible = False
    Me.MuxControlActualValueC2.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlActualValueC2.pbUserChangedControlSettings = False
    Me.MuxControlActualValueC2.piControlLargeWidth = 230
    Me.MuxControlActualValueC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 190
    Me.MuxControlActualValueC2.psControlName = "Multiplexer"
    Me.MuxControlActualValueC2.Size = New System.Drawing.Size(190, 25)
    Me.MuxControlActualValueC2.TabIndex = 141
    '
    'MuxControlActualValueC3
    '
    Me.MuxControlActualValueC3.Location = New System.Drawing.Point(13, 367)
    Me.MuxControlActualValueC3.Name = "MuxControlActualValueC3"
    Me.MuxControlActualValueC3.pbExpandControlButtonVisible = False
    Me.MuxControlActualValueC3.pbInvertedOutputCheckBoxVisible = False
    Me.MuxControlActualValueC3.pbUserChangedControlSettings = False
    Me.MuxControlActualValueC3.piControlLargeWidth = 230
    Me.MuxControlActualValueC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 190
    Me.MuxControlActualValueC3.psControlName = "Multiplexer"
    Me.MuxControlActualValueC3.Size = New System.Drawing.Size(190, 25)
    Me.MuxControlActualValueC3.TabIndex = 141
    '
    'lbl_MinMaxAdderSettingsJunction_2
    '
    Me.lbl_MinMaxAdderSettingsJunction_2.BackColor = System.Drawing.Color.Black
    Me.lbl_MinMaxAdderSettingsJunction_2.Enabled = False
    Me.lbl_MinMaxAdderSettingsJunction_2.Location = New System.Drawing.Point(753, 195)
    Me.lbl_MinMaxAdderSettingsJunction_2.Name = "lbl_MinMaxAdderSettingsJunction_2"
    Me.lbl_MinMaxAdderSettingsJunction_2.Size = New System.Drawing.Size(3, 3)
    Me.lbl_MinMaxAdderSettingsJunction_2.TabIndex = 433
    Me.lbl_MinMaxAdderSettingsJunction_2.Text = "Label33"
    '
    'lbl_MinMaxAdderSettingsJunction_1
    '
    Me.lbl_MinMaxAdderSettingsJunction_1.BackColor = System.Drawing.Color.Black
    Me.lbl_MinMaxAdderSettingsJunction_1.Enabled = False
    Me.lbl_MinMaxAdderSettingsJunction_1.Location = New System.Drawing.Point(753, 48)
    Me.lbl_MinMaxAdderSettingsJunction_1.Name = "lbl_MinMaxAdderSettingsJunction_1"
    Me.lbl_MinMaxAdderSettingsJunction_1.Size = New System.Drawing.Size(3, 3)
    Me.lbl_MinMaxAdderSettingsJunction_1.TabIndex = 432
    Me.lbl_MinMaxAdderSettingsJunction_1.Text = "Label33"
    '
    'Label18
    '
    Me.Label18.BackColor = System.Drawing.Color.Black
    Me.Label18.Enabled = False
    Me.Label18.Location = New System.Drawing.Point(754, 24)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(10, 1)
    Me.Label18.TabIndex = 431
    Me.Label18.Text = "Label49"
    '
    'lbl_MinMaxAdderSettings_5
    '
    Me.lbl_MinMaxAdderSettings_5.BackColor = System.Drawing.Color.Black
    Me.lbl_MinMaxAdderSettings_5.Enabled = False
    Me.lbl_MinMaxAdderSettings_5.Location = New System.Drawing.Point(754, 343)
    Me.lbl_MinMaxAdderSettings_5.Name = "lbl_MinMaxAdderSettings_5"
    Me.lbl_MinMaxAdderSettings_5.Size = New System.Drawing.Size(10, 1)
    Me.lbl_MinMaxAdderSettings_5.TabIndex = 430
    Me.lbl_MinMaxAdderSettings_5.Text = "Label49"
    '
    'lbl_MinMaxAdderSettings_4
    '
    Me.lbl_MinMaxAdderSettings_4.BackColor = System.Drawing.Color.Black
    Me.lbl_MinMaxAdderSettings_4.Enabled = False
    Me.lbl_MinMaxAdderSettings_4.Location = New System.Drawing.Point(754, 196)
    Me.lbl_MinMaxAdderSettings_4.Name = "lbl_MinMaxAdderSettings_4"
    Me.lbl_MinMaxAdderSettings_4.Size = New System.Drawing.Size(10, 1)
    Me.lbl_MinMaxAdderSettings_4.TabIndex = 429
    Me.lbl_MinMaxAdderSettings_4.Text = "Label49"
    '
    'lbl_MinMaxAdderSettings_3
    '
    Me.lbl_MinMaxAdderSettings_3.BackColor = System.Drawing.Color.Black
    Me.lbl_MinMaxAdderSettings_3.Enabled = False
    Me.lbl_MinMaxAdderSettings_3.Location = New System.Drawing.Point(754, 49)
    Me.lbl_MinMaxAdderSettings_3.Name = "lbl_MinMaxAdderSettings_3"
    Me.lbl_MinMaxAdderSettings_3.Size = New System.Drawing.Size(10, 1)
    Me.lbl_MinMaxAdderSettings_3.TabIndex = 428
    Me.lbl_MinMaxAdderSettings_3.Text = "Label49"
    '
    'lbl_OutputAdderC3_1
    '
    Me.lbl_OutputAdderC3_1.BackColor = System.Drawing.Color.Black
    Me.lbl_OutputAdderC3_1.Enabled = False
    Me.lbl_OutputAdderC3_1.Location = New System.Drawing.Point(794, 344)
    Me.lbl_OutputAdderC3_1.Name = "lbl_OutputAdderC3_1"
    Me.lbl_OutputAdderC3_1.Size = New System.Drawing.Size(40, 2)
    Me.lbl_OutputAdderC3_1.TabIndex = 427
    Me.lbl_OutputAdderC3_1.Text = "Label49"
    '
    'lbl_OutputAdderC2_1
    '
    Me.lbl_OutputAdderC2_1.BackColor = System.Drawing.Color.Black
    Me.lbl_OutputAdderC2_1.Enabled = False
    Me.lbl_OutputAdderC2_1.Location = New System.Drawing.Point(794, 197)
    Me.lbl_OutputAdderC2_1.Name = "lbl_OutputAdderC2_1"
    Me.lbl_OutputAdderC2_1.Size = New System.Drawing.Size(40, 2)
    Me.lbl_OutputAdderC2_1.TabIndex = 427
    Me.lbl_OutputAdderC2_1.Text = "Label49"
    '
    'lbl_OutputAdderC1_1
    '
    Me.lbl_OutputAdderC1_1.BackColor = System.Drawing.Color.Black
    Me.lbl_OutputAdderC1_1.Enabled = False
    Me.lbl_OutputAdderC1_1.Location = New System.Drawing.Point(794, 49)
    Me.lbl_OutputAdderC1_1.Name = "lbl_OutputAdderC1_1"
    Me.lbl_OutputAdderC1_1.Size = New System.Drawing.Size(40, 2)
    Me.lbl_OutputAdderC1_1.TabIndex = 427
    Me.lbl_OutputAdderC1_1.Text = "Label49"
    '
    'lbl_AdderSumOutC3
    '
    Me.lbl_AdderSumOutC3.AutoSize = True
    Me.lbl_AdderSumOutC3.Location = New System.Drawing.Point(837, 348)
    Me.lbl_AdderSumOutC3.Name = "lbl_AdderSumOutC3"
    Me.lbl_AdderSumOutC3.Size = New System.Drawing.Size(95, 13)
    Me.lbl_AdderSumOutC3.TabIndex = 426
    Me.lbl_AdderSumOutC3.Text = "Adder Sum Out C3"
    '
    'lbl_AdderSumOutC2
    '
    Me.lbl_AdderSumOutC2.AutoSize = True
    Me.lbl_AdderSumOutC2.Location = New System.Drawing.Point(837, 201)
    Me.lbl_AdderSumOutC2.Name = "lbl_AdderSumOutC2"
    Me.lbl_AdderSumOutC2.Size = New System.Drawing.Size(95, 13)
    Me.lbl_AdderSumOutC2.TabIndex = 426
    Me.lbl_AdderSumOutC2.Text = "Adder Sum Out C2"
    '
    'lbl_AdderSumOutC1
    '
    Me.lbl_AdderSumOutC1.AutoSize = True
    Me.lbl_AdderSumOutC1.Location = New System.Drawing.Point(837, 52)
    Me.lbl_AdderSumOutC1.Name = "lbl_AdderSumOutC1"
    Me.lbl_AdderSumOutC1.Size = New System.Drawing.Size(95, 13)
    Me.lbl_AdderSumOutC1.TabIndex = 426
    Me.lbl_AdderSumOutC1.Text = "Adder Sum Out C1"
    '
    'lbl_InputC3
    '
    Me.lbl_InputC3.BackColor = System.Drawing.Color.Black
    Me.lbl_InputC3.Enabled = False
    Me.lbl_InputC3.Location = New System.Drawing.Point(253, 378)
    Me.lbl_InputC3.Name = "lbl_InputC3"
    Me.lbl_InputC3.Size = New System.Drawing.Size(83, 2)
    Me.lbl_InputC3.TabIndex = 166
    Me.lbl_InputC3.Text = "Label63"
    '
    'lbl_DeltaC3
    '
    Me.lbl_DeltaC3.Image = CType(resources.GetObject("lbl_DeltaC3.Image"), System.Drawing.Image)
    Me.lbl_DeltaC3.Location = New System.Drawing.Point(213, 366)
    Me.lbl_DeltaC3.Name = "lbl_DeltaC3"
    Me.lbl_DeltaC3.Size = New System.Drawing.Size(41, 25)
    Me.lbl_DeltaC3.TabIndex = 415
    '
    'lbl_DeltaC2
    '
    Me.lbl_DeltaC2.Image = CType(resources.GetObject("lbl_DeltaC2.Image"), System.Drawing.Image)
    Me.lbl_DeltaC2.Location = New System.Drawing.Point(213, 220)
    Me.lbl_DeltaC2.Name = "lbl_DeltaC2"
    Me.lbl_DeltaC2.Size = New System.Drawing.Size(40, 25)
    Me.lbl_DeltaC2.TabIndex = 415
    '
    'lbl_DeltaC1
    '
    Me.lbl_DeltaC1.Image = CType(resources.GetObject("lbl_DeltaC1.Image"), System.Drawing.Image)
    Me.lbl_DeltaC1.Location = New System.Drawing.Point(213, 72)
    Me.lbl_DeltaC1.Name = "lbl_DeltaC1"
    Me.lbl_DeltaC1.Size = New System.Drawing.Size(40, 25)
    Me.lbl_DeltaC1.TabIndex = 415
    '
    'lbl_USI2HighSpeedRcvdAddr3
    '
    Me.lbl_USI2HighSpeedRcvdAddr3.AutoSize = True
    Me.lbl_USI2HighSpeedRcvdAddr3.Location = New System.Drawing.Point(592, 344)
    Me.lbl_USI2HighSpeedRcvdAddr3.Name = "lbl_USI2HighSpeedRcvdAddr3"
    Me.lbl_USI2HighSpeedRcvdAddr3.Size = New System.Drawing.Size(149, 13)
    Me.lbl_USI2HighSpeedRcvdAddr3.TabIndex = 425
    Me.lbl_USI2HighSpeedRcvdAddr3.Text = "USI 2 (HighSpeed) rcvd value"
    '
    'lbl_USI2_Addr3
    '
    Me.lbl_USI2_Addr3.BackColor = System.Drawing.Color.Black
    Me.lbl_USI2_Addr3.Enabled = False
    Me.lbl_USI2_Addr3.Location = New System.Drawing.Point(744, 350)
    Me.lbl_USI2_Addr3.Name = "lbl_USI2_Addr3"
    Me.lbl_USI2_Addr3.Size = New System.Drawing.Size(20, 2)
    Me.lbl_USI2_Addr3.TabIndex = 422
    Me.lbl_USI2_Addr3.Text = "Label49"
    '
    'lbl_GreekSumSignAdder3
    '
    Me.lbl_GreekSumSignAdder3.Image = My.Resources.Resources.GreekSumSign_30x25
    Me.lbl_GreekSumSignAdder3.Location = New System.Drawing.Point(764, 331)
    Me.lbl_GreekSumSignAdder3.Name = "lbl_GreekSumSignAdder3"
    Me.lbl_GreekSumSignAdder3.Size = New System.Drawing.Size(30, 25)
    Me.lbl_GreekSumSignAdder3.TabIndex = 424
    '
    'lbl_USI2HighSpeedRcvdAddr2
    '
    Me.lbl_USI2HighSpeedRcvdAddr2.AutoSize = True
    Me.lbl_USI2HighSpeedRcvdAddr2.Location = New System.Drawing.Point(592, 197)
    Me.lbl_USI2HighSpeedRcvdAddr2.Name = "lbl_USI2HighSpeedRcvdAddr2"
    Me.lbl_USI2HighSpeedRcvdAddr2.Size = New System.Drawing.Size(149, 13)
    Me.lbl_USI2HighSpeedRcvdAddr2.TabIndex = 421
    Me.lbl_USI2HighSpeedRcvdAddr2.Text = "USI 2 (HighSpeed) rcvd value"
    '
    'lbl_USI2_Addr2
    '
    Me.lbl_USI2_Addr2.BackColor = System.Drawing.Color.Black
    Me.lbl_USI2_Addr2.Enabled = False
    Me.lbl_USI2_Addr2.Location = New System.Drawing.Point(744, 203)
    Me.lbl_USI2_Addr2.Name = "lbl_USI2_Addr2"
    Me.lbl_USI2_Addr2.Size = New System.Drawing.Size(20, 2)
    Me.lbl_USI2_Addr2.TabIndex = 418
    Me.lbl_USI2_Addr2.Text = "Label49"
    '
    'lbl_GreekSumSignAdder2
    '
    Me.lbl_GreekSumSignAdder2.Image = My.Resources.Resources.GreekSumSign_30x25
    Me.lbl_GreekSumSignAdder2.Location = New System.Drawing.Point(764, 184)
    Me.lbl_GreekSumSignAdder2.Name = "lbl_GreekSumSignAdder2"
    Me.lbl_GreekSumSignAdder2.Size = New System.Drawing.Size(30, 25)
    Me.lbl_GreekSumSignAdder2.TabIndex = 420
    '
    'lbl_USI2HighSpeedRcvdAddr1
    '
    Me.lbl_USI2HighSpeedRcvdAddr1.AutoSize = True
    Me.lbl_USI2HighSpeedRcvdAddr1.Location = New System.Drawing.Point(592, 50)
    Me.lbl_USI2HighSpeedRcvdAddr1.Name = "lbl_USI2HighSpeedRcvdAddr1"
    Me.lbl_USI2HighSpeedRcvdAddr1.Size = New System.Drawing.Size(149, 13)
    Me.lbl_USI2HighSpeedRcvdAddr1.TabIndex = 417
    Me.lbl_USI2HighSpeedRcvdAddr1.Text = "USI 2 (HighSpeed) rcvd value"
    '
    'lbl_USI2_Addr1
    '
    Me.lbl_USI2_Addr1.BackColor = System.Drawing.Color.Black
    Me.lbl_USI2_Addr1.Enabled = False
    Me.lbl_USI2_Addr1.Location = New System.Drawing.Point(744, 56)
    Me.lbl_USI2_Addr1.Name = "lbl_USI2_Addr1"
    Me.lbl_USI2_Addr1.Size = New System.Drawing.Size(20, 2)
    Me.lbl_USI2_Addr1.TabIndex = 280
    Me.lbl_USI2_Addr1.Text = "Label49"
    '
    'lbl_GreekSumSignAdder1
    '
    Me.lbl_GreekSumSignAdder1.Image = My.Resources.Resources.GreekSumSign_30x25
    Me.lbl_GreekSumSignAdder1.Location = New System.Drawing.Point(764, 37)
    Me.lbl_GreekSumSignAdder1.Name = "lbl_GreekSumSignAdder1"
    Me.lbl_GreekSumSignAdder1.Size = New System.Drawing.Size(30, 25)
    Me.lbl_GreekSumSignAdder1.TabIndex = 415
    '
    'Label14
    '
    Me.Label14.BackColor = System.Drawing.Color.Black
    Me.Label14.Enabled = False
    Me.Label14.Location = New System.Drawing.Point(218, 486)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(24, 2)
    Me.Label14.TabIndex = 206
    Me.Label14.Text = "Label13"
    '
    'Label13
    '
    Me.Label13.BackColor = System.Drawing.Color.Black
    Me.Label13.Enabled = False
    Me.Label13.Location = New System.Drawing.Point(214, 482)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(28, 2)
    Me.Label13.TabIndex = 206
    Me.Label13.Text = "Label13"
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.Color.Black
    Me.Label11.Enabled = False
    Me.Label11.Location = New System.Drawing.Point(214, 482)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(2, 48)
    Me.Label11.TabIndex = 207
    Me.Label11.Text = "Label12"
    '
    'lbl_ActValueSPICH4ADCScaled4
    '
    Me.lbl_ActValueSPICH4ADCScaled4.BackColor = System.Drawing.Color.White
    Me.lbl_ActValueSPICH4ADCScaled4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_ActValueSPICH4ADCScaled4.Location = New System.Drawing.Point(797, 421)
    Me.lbl_ActValueSPICH4ADCScaled4.Name = "lbl_ActValueSPICH4ADCScaled4"
    Me.lbl_ActValueSPICH4ADCScaled4.Size = New System.Drawing.Size(72, 20)
    Me.lbl_ActValueSPICH4ADCScaled4.TabIndex = 413
    Me.lbl_ActValueSPICH4ADCScaled4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lbl_ActValueSPICH4ADCScaled3
    '
    Me.lbl_ActValueSPICH4ADCScaled3.BackColor = System.Drawing.Color.White
    Me.lbl_ActValueSPICH4ADCScaled3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_ActValueSPICH4ADCScaled3.Location = New System.Drawing.Point(797, 272)
    Me.lbl_ActValueSPICH4ADCScaled3.Name = "lbl_ActValueSPICH4ADCScaled3"
    Me.lbl_ActValueSPICH4ADCScaled3.Size = New System.Drawing.Size(72, 20)
    Me.lbl_ActValueSPICH4ADCScaled3.TabIndex = 413
    Me.lbl_ActValueSPICH4ADCScaled3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lbl_ActValueSPICH4ADCScaled2
    '
    Me.lbl_ActValueSPICH4ADCScaled2.BackColor = System.Drawing.Color.White
    Me.lbl_ActValueSPICH4ADCScaled2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_ActValueSPICH4ADCScaled2.Location = New System.Drawing.Point(797, 123)
    Me.lbl_ActValueSPICH4ADCScaled2.Name = "lbl_ActValueSPICH4ADCScaled2"
    Me.lbl_ActValueSPICH4ADCScaled2.Size = New System.Drawing.Size(72, 20)
    Me.lbl_ActValueSPICH4ADCScaled2.TabIndex = 413
    Me.lbl_ActValueSPICH4ADCScaled2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label12
    '
    Me.Label12.BackColor = System.Drawing.Color.Black
    Me.Label12.Enabled = False
    Me.Label12.Location = New System.Drawing.Point(218, 487)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(2, 89)
    Me.Label12.TabIndex = 207
    Me.Label12.Text = "Label12"
    '
    'lbl_PWMSetValue3
    '
    Me.lbl_PWMSetValue3.AutoSize = True
    Me.lbl_PWMSetValue3.Location = New System.Drawing.Point(10, 548)
    Me.lbl_PWMSetValue3.Name = "lbl_PWMSetValue3"
    Me.lbl_PWMSetValue3.Size = New System.Drawing.Size(92, 13)
    Me.lbl_PWMSetValue3.TabIndex = 412
    Me.lbl_PWMSetValue3.Text = "PWM Set Value 3"
    '
    'lbl_PWMSetValue2
    '
    Me.lbl_PWMSetValue2.AutoSize = True
    Me.lbl_PWMSetValue2.Location = New System.Drawing.Point(10, 502)
    Me.lbl_PWMSetValue2.Name = "lbl_PWMSetValue2"
    Me.lbl_PWMSetValue2.Size = New System.Drawing.Size(92, 13)
    Me.lbl_PWMSetValue2.TabIndex = 412
    Me.lbl_PWMSetValue2.Text = "PWM Set Value 2"
    '
    'lbl_PWMSetValue1
    '
    Me.lbl_PWMSetValue1.AutoSize = True
    Me.lbl_PWMSetValue1.Location = New System.Drawing.Point(10, 455)
    Me.lbl_PWMSetValue1.Name = "lbl_PWMSetValue1"
    Me.lbl_PWMSetValue1.Size = New System.Drawing.Size(92, 13)
    Me.lbl_PWMSetValue1.TabIndex = 412
    Me.lbl_PWMSetValue1.Text = "PWM Set Value 1"
    '
    'tbo_SetValueA
    '
    Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbo_SetValueA.Location = New System.Drawing.Point(562, 559)
    Me.tbo_SetValueA.Name = "tbo_SetValueA"
    Me.tbo_SetValueA.Size = New System.Drawing.Size(64, 20)
    Me.tbo_SetValueA.TabIndex = 262
    Me.tbo_SetValueA.Text = "0"
    Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbo_SetValueB
    '
    Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbo_SetValueB.Location = New System.Drawing.Point(562, 583)
    Me.tbo_SetValueB.Name = "tbo_SetValueB"
    Me.tbo_SetValueB.Size = New System.Drawing.Size(64, 20)
    Me.tbo_SetValueB.TabIndex = 264
    Me.tbo_SetValueB.Text = "0"
    Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbo_BlockingTimeForReclosing
    '
    Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(442, 607)
    Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
    Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
    Me.tbo_BlockingTimeForReclosing.TabIndex = 257
    Me.tbo_BlockingTimeForReclosing.Text = "0"
    Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbo_BlockingTimeBeforeControllerEnables
    '
    Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(442, 583)
    Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
    Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
    Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 256
    Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
    Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbo_ChargingTimeForTheCapacitorBank
    '
    Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(442, 559)
    Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
    Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
    Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 254
    Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
    Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lbl_CtrlValUdCorrC3
    '
    Me.lbl_CtrlValUdCorrC3.AutoSize = True
    Me.lbl_CtrlValUdCorrC3.Location = New System.Drawing.Point(537, 320)
    Me.lbl_CtrlValUdCorrC3.Name = "lbl_CtrlValUdCorrC3"
    Me.lbl_CtrlValUdCorrC3.Size = New System.Drawing.Size(161, 13)
    Me.lbl_CtrlValUdCorrC3.TabIndex = 412
    Me.lbl_CtrlValUdCorrC3.Text = "Control Value PI-Part Controller 3"
    '
    'lbl_CtrlValUdCorrC2
    '
    Me.lbl_CtrlValUdCorrC2.AutoSize = True
    Me.lbl_CtrlValUdCorrC2.Location = New System.Drawing.Point(537, 173)
    Me.lbl_CtrlValUdCorrC2.Name = "lbl_CtrlValUdCorrC2"
    Me.lbl_CtrlValUdCorrC2.Size = New System.Drawing.Size(161, 13)
    Me.lbl_CtrlValUdCorrC2.TabIndex = 412
    Me.lbl_CtrlValUdCorrC2.Text = "Control Value PI-Part Controller 2"
    '
    'lbl_ActualValUdCorrC3
    '
    Me.lbl_ActualValUdCorrC3.AutoSize = True
    Me.lbl_ActualValUdCorrC3.Location = New System.Drawing.Point(875, 425)
    Me.lbl_ActualValUdCorrC3.Name = "lbl_ActualValUdCorrC3"
    Me.lbl_ActualValUdCorrC3.Size = New System.Drawing.Size(178, 13)
    Me.lbl_ActualValUdCorrC3.TabIndex = 412
    Me.lbl_ActualValUdCorrC3.Text = "Scaled Actual Value SPI CH4 ADC4"
    '
    'lbl_ActualValUdCorrC2
    '
    Me.lbl_ActualValUdCorrC2.AutoSize = True
    Me.lbl_ActualValUdCorrC2.Location = New System.Drawing.Point(875, 276)
    Me.lbl_ActualValUdCorrC2.Name = "lbl_ActualValUdCorrC2"
    Me.lbl_ActualValUdCorrC2.Size = New System.Drawing.Size(178, 13)
    Me.lbl_ActualValUdCorrC2.TabIndex = 412
    Me.lbl_ActualValUdCorrC2.Text = "Scaled Actual Value SPI CH4 ADC3"
    '
    'lbl_CtrlValUdCorrC1
    '
    Me.lbl_CtrlValUdCorrC1.AutoSize = True
    Me.lbl_CtrlValUdCorrC1.Location = New System.Drawing.Point(537, 26)
    Me.lbl_CtrlValUdCorrC1.Name = "lbl_CtrlValUdCorrC1"
    Me.lbl_CtrlValUdCorrC1.Size = New System.Drawing.Size(161, 13)
    Me.lbl_CtrlValUdCorrC1.TabIndex = 412
    Me.lbl_CtrlValUdCorrC1.Text = "Control Value PI-Part Controller 1"
    '
    'lbl_ActualValUdCorrC1
    '
    Me.lbl_ActualValUdCorrC1.AutoSize = True
    Me.lbl_ActualValUdCorrC1.Location = New System.Drawing.Point(875, 127)
    Me.lbl_ActualValUdCorrC1.Name = "lbl_ActualValUdCorrC1"
    Me.lbl_ActualValUdCorrC1.Size = New System.Drawing.Size(178, 13)
    Me.lbl_ActualValUdCorrC1.TabIndex = 412
    Me.lbl_ActualValUdCorrC1.Text = "Scaled Actual Value SPI CH4 ADC2"
    '
    'lbl_SetValDegPWM3
    '
    Me.lbl_SetValDegPWM3.Location = New System.Drawing.Point(174, 545)
    Me.lbl_SetValDegPWM3.Name = "lbl_SetValDegPWM3"
    Me.lbl_SetValDegPWM3.Size = New System.Drawing.Size(30, 13)
    Me.lbl_SetValDegPWM3.TabIndex = 412
    Me.lbl_SetValDegPWM3.Text = "240°"
    Me.lbl_SetValDegPWM3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lbl_PWMSetValueLine3
    '
    Me.lbl_PWMSetValueLine3.BackColor = System.Drawing.Color.Black
    Me.lbl_PWMSetValueLine3.Enabled = False
    Me.lbl_PWMSetValueLine3.Location = New System.Drawing.Point(142, 574)
    Me.lbl_PWMSetValueLine3.Name = "lbl_PWMSetValueLine3"
    Me.lbl_PWMSetValueLine3.Size = New System.Drawing.Size(76, 2)
    Me.lbl_PWMSetValueLine3.TabIndex = 206
    Me.lbl_PWMSetValueLine3.Text = "Label13"
    '
    'lbl_SetValDegPWM1
    '
    Me.lbl_SetValDegPWM1.Location = New System.Drawing.Point(174, 453)
    Me.lbl_SetValDegPWM1.Name = "lbl_SetValDegPWM1"
    Me.lbl_SetValDegPWM1.Size = New System.Drawing.Size(30, 13)
    Me.lbl_SetValDegPWM1.TabIndex = 412
    Me.lbl_SetValDegPWM1.Text = "0° "
    Me.lbl_SetValDegPWM1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lbl_SetValDegPWM2
    '
    Me.lbl_SetValDegPWM2.Location = New System.Drawing.Point(174, 497)
    Me.lbl_SetValDegPWM2.Name = "lbl_SetValDegPWM2"
    Me.lbl_SetValDegPWM2.Size = New System.Drawing.Size(30, 13)
    Me.lbl_SetValDegPWM2.TabIndex = 412
    Me.lbl_SetValDegPWM2.Text = "120°"
    Me.lbl_SetValDegPWM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lbl_PWMSetValueLine2
    '
    Me.lbl_PWMSetValueLine2.BackColor = System.Drawing.Color.Black
    Me.lbl_PWMSetValueLine2.Enabled = False
    Me.lbl_PWMSetValueLine2.Location = New System.Drawing.Point(142, 529)
    Me.lbl_PWMSetValueLine2.Name = "lbl_PWMSetValueLine2"
    Me.lbl_PWMSetValueLine2.Size = New System.Drawing.Size(74, 2)
    Me.lbl_PWMSetValueLine2.TabIndex = 206
    Me.lbl_PWMSetValueLine2.Text = "Label13"
    '
    'lbl_PWMSetValueLine1
    '
    Me.lbl_PWMSetValueLine1.BackColor = System.Drawing.Color.Black
    Me.lbl_PWMSetValueLine1.Enabled = False
    Me.lbl_PWMSetValueLine1.Location = New System.Drawing.Point(142, 478)
    Me.lbl_PWMSetValueLine1.Name = "lbl_PWMSetValueLine1"
    Me.lbl_PWMSetValueLine1.Size = New System.Drawing.Size(100, 2)
    Me.lbl_PWMSetValueLine1.TabIndex = 206
    Me.lbl_PWMSetValueLine1.Text = "Label13"
    '
    'lbl_UdCorrCtrlValue_C1
    '
    Me.lbl_UdCorrCtrlValue_C1.AutoSize = True
    Me.lbl_UdCorrCtrlValue_C1.Location = New System.Drawing.Point(915, 85)
    Me.lbl_UdCorrCtrlValue_C1.Name = "lbl_UdCorrCtrlValue_C1"
    Me.lbl_UdCorrCtrlValue_C1.Size = New System.Drawing.Size(101, 13)
    Me.lbl_UdCorrCtrlValue_C1.TabIndex = 412
    Me.lbl_UdCorrCtrlValue_C1.Text = "UdCorrCtrlValue_C1"
    '
    'lbl_OutputAdderC3_2
    '
    Me.lbl_OutputAdderC3_2.BackColor = System.Drawing.Color.Black
    Me.lbl_OutputAdderC3_2.Enabled = False
    Me.lbl_OutputAdderC3_2.Location = New System.Drawing.Point(832, 344)
    Me.lbl_OutputAdderC3_2.Name = "lbl_OutputAdderC3_2"
    Me.lbl_OutputAdderC3_2.Size = New System.Drawing.Size(2, 30)
    Me.lbl_OutputAdderC3_2.TabIndex = 180
    Me.lbl_OutputAdderC3_2.Text = "Label33"
    '
    'lbl_MinMaxAdderSettings_2
    '
    Me.lbl_MinMaxAdderSettings_2.BackColor = System.Drawing.Color.Black
    Me.lbl_MinMaxAdderSettings_2.Enabled = False
    Me.lbl_MinMaxAdderSettings_2.Location = New System.Drawing.Point(754, 25)
    Me.lbl_MinMaxAdderSettings_2.Name = "lbl_MinMaxAdderSettings_2"
    Me.lbl_MinMaxAdderSettings_2.Size = New System.Drawing.Size(1, 318)
    Me.lbl_MinMaxAdderSettings_2.TabIndex = 180
    Me.lbl_MinMaxAdderSettings_2.Text = "Label33"
    '
    'lbl_OutputAdderC2_2
    '
    Me.lbl_OutputAdderC2_2.BackColor = System.Drawing.Color.Black
    Me.lbl_OutputAdderC2_2.Enabled = False
    Me.lbl_OutputAdderC2_2.Location = New System.Drawing.Point(832, 199)
    Me.lbl_OutputAdderC2_2.Name = "lbl_OutputAdderC2_2"
    Me.lbl_OutputAdderC2_2.Size = New System.Drawing.Size(2, 30)
    Me.lbl_OutputAdderC2_2.TabIndex = 180
    Me.lbl_OutputAdderC2_2.Text = "Label33"
    '
    'lbl_OutPutC3_1
    '
    Me.lbl_OutPutC3_1.BackColor = System.Drawing.Color.Black
    Me.lbl_OutPutC3_1.Enabled = False
    Me.lbl_OutPutC3_1.Location = New System.Drawing.Point(506, 335)
    Me.lbl_OutPutC3_1.Name = "lbl_OutPutC3_1"
    Me.lbl_OutPutC3_1.Size = New System.Drawing.Size(258, 2)
    Me.lbl_OutPutC3_1.TabIndex = 280
    Me.lbl_OutPutC3_1.Text = "Label49"
    '
    'lbl_OutPutC2_1
    '
    Me.lbl_OutPutC2_1.BackColor = System.Drawing.Color.Black
    Me.lbl_OutPutC2_1.Enabled = False
    Me.lbl_OutPutC2_1.Location = New System.Drawing.Point(506, 188)
    Me.lbl_OutPutC2_1.Name = "lbl_OutPutC2_1"
    Me.lbl_OutPutC2_1.Size = New System.Drawing.Size(258, 2)
    Me.lbl_OutPutC2_1.TabIndex = 280
    Me.lbl_OutPutC2_1.Text = "Label49"
    '
    'lbl_ToFSP129_71_48_2
    '
    Me.lbl_ToFSP129_71_48_2.AutoSize = True
    Me.lbl_ToFSP129_71_48_2.Location = New System.Drawing.Point(243, 420)
    Me.lbl_ToFSP129_71_48_2.Name = "lbl_ToFSP129_71_48_2"
    Me.lbl_ToFSP129_71_48_2.Size = New System.Drawing.Size(93, 13)
    Me.lbl_ToFSP129_71_48_2.TabIndex = 412
    Me.lbl_ToFSP129_71_48_2.Text = "to FSP129[71..48]"
    '
    'lbl_ToFSP089_71_48_2
    '
    Me.lbl_ToFSP089_71_48_2.AutoSize = True
    Me.lbl_ToFSP089_71_48_2.Location = New System.Drawing.Point(243, 273)
    Me.lbl_ToFSP089_71_48_2.Name = "lbl_ToFSP089_71_48_2"
    Me.lbl_ToFSP089_71_48_2.Size = New System.Drawing.Size(93, 13)
    Me.lbl_ToFSP089_71_48_2.TabIndex = 412
    Me.lbl_ToFSP089_71_48_2.Text = "to FSP089[71..48]"
    '
    'lbl_ToFSP129_71_48_1
    '
    Me.lbl_ToFSP129_71_48_1.BackColor = System.Drawing.Color.Black
    Me.lbl_ToFSP129_71_48_1.Enabled = False
    Me.lbl_ToFSP129_71_48_1.Location = New System.Drawing.Point(240, 434)
    Me.lbl_ToFSP129_71_48_1.Name = "lbl_ToFSP129_71_48_1"
    Me.lbl_ToFSP129_71_48_1.Size = New System.Drawing.Size(20, 2)
    Me.lbl_ToFSP129_71_48_1.TabIndex = 166
    Me.lbl_ToFSP129_71_48_1.Text = "Label63"
    '
    'lbl_ToFSP089_71_48_1
    '
    Me.lbl_ToFSP089_71_48_1.BackColor = System.Drawing.Color.Black
    Me.lbl_ToFSP089_71_48_1.Enabled = False
    Me.lbl_ToFSP089_71_48_1.Location = New System.Drawing.Point(240, 287)
    Me.lbl_ToFSP089_71_48_1.Name = "lbl_ToFSP089_71_48_1"
    Me.lbl_ToFSP089_71_48_1.Size = New System.Drawing.Size(20, 2)
    Me.lbl_ToFSP089_71_48_1.TabIndex = 166
    Me.lbl_ToFSP089_71_48_1.Text = "Label63"
    '
    'lbl_DiffC3
    '
    Me.lbl_DiffC3.BackColor = System.Drawing.Color.Black
    Me.lbl_DiffC3.Enabled = False
    Me.lbl_DiffC3.Location = New System.Drawing.Point(233, 390)
    Me.lbl_DiffC3.Name = "lbl_DiffC3"
    Me.lbl_DiffC3.Size = New System.Drawing.Size(2, 33)
    Me.lbl_DiffC3.TabIndex = 282
    Me.lbl_DiffC3.Text = "Label51"
    '
    'lbl_DiffC2
    '
    Me.lbl_DiffC2.BackColor = System.Drawing.Color.Black
    Me.lbl_DiffC2.Enabled = False
    Me.lbl_DiffC2.Location = New System.Drawing.Point(233, 243)
    Me.lbl_DiffC2.Name = "lbl_DiffC2"
    Me.lbl_DiffC2.Size = New System.Drawing.Size(2, 33)
    Me.lbl_DiffC2.TabIndex = 282
    Me.lbl_DiffC2.Text = "Label51"
    '
    'lbl_CurValC3
    '
    Me.lbl_CurValC3.BackColor = System.Drawing.Color.Black
    Me.lbl_CurValC3.Enabled = False
    Me.lbl_CurValC3.Location = New System.Drawing.Point(142, 378)
    Me.lbl_CurValC3.Name = "lbl_CurValC3"
    Me.lbl_CurValC3.Size = New System.Drawing.Size(72, 2)
    Me.lbl_CurValC3.TabIndex = 206
    Me.lbl_CurValC3.Text = "Label13"
    '
    'lbl_CurValC2
    '
    Me.lbl_CurValC2.BackColor = System.Drawing.Color.Black
    Me.lbl_CurValC2.Enabled = False
    Me.lbl_CurValC2.Location = New System.Drawing.Point(142, 231)
    Me.lbl_CurValC2.Name = "lbl_CurValC2"
    Me.lbl_CurValC2.Size = New System.Drawing.Size(72, 2)
    Me.lbl_CurValC2.TabIndex = 206
    Me.lbl_CurValC2.Text = "Label13"
    '
    'lbl_SetValC3_2
    '
    Me.lbl_SetValC3_2.BackColor = System.Drawing.Color.Black
    Me.lbl_SetValC3_2.Enabled = False
    Me.lbl_SetValC3_2.Location = New System.Drawing.Point(233, 319)
    Me.lbl_SetValC3_2.Name = "lbl_SetValC3_2"
    Me.lbl_SetValC3_2.Size = New System.Drawing.Size(2, 48)
    Me.lbl_SetValC3_2.TabIndex = 207
    Me.lbl_SetValC3_2.Text = "Label12"
    '
    'lbl_SetValC3_1
    '
    Me.lbl_SetValC3_1.BackColor = System.Drawing.Color.Black
    Me.lbl_SetValC3_1.Enabled = False
    Me.lbl_SetValC3_1.Location = New System.Drawing.Point(142, 319)
    Me.lbl_SetValC3_1.Name = "lbl_SetValC3_1"
    Me.lbl_SetValC3_1.Size = New System.Drawing.Size(92, 2)
    Me.lbl_SetValC3_1.TabIndex = 145
    Me.lbl_SetValC3_1.Text = "Label16"
    '
    'lbl_InputC2
    '
    Me.lbl_InputC2.BackColor = System.Drawing.Color.Black
    Me.lbl_InputC2.Enabled = False
    Me.lbl_InputC2.Location = New System.Drawing.Point(253, 231)
    Me.lbl_InputC2.Name = "lbl_InputC2"
    Me.lbl_InputC2.Size = New System.Drawing.Size(83, 2)
    Me.lbl_InputC2.TabIndex = 166
    Me.lbl_InputC2.Text = "Label63"
    '
    'lbl_SetValC2_2
    '
    Me.lbl_SetValC2_2.BackColor = System.Drawing.Color.Black
    Me.lbl_SetValC2_2.Enabled = False
    Me.lbl_SetValC2_2.Location = New System.Drawing.Point(233, 172)
    Me.lbl_SetValC2_2.Name = "lbl_SetValC2_2"
    Me.lbl_SetValC2_2.Size = New System.Drawing.Size(2, 48)
    Me.lbl_SetValC2_2.TabIndex = 207
    Me.lbl_SetValC2_2.Text = "Label12"
    '
    'lbl_SetValC2_1
    '
    Me.lbl_SetValC2_1.BackColor = System.Drawing.Color.Black
    Me.lbl_SetValC2_1.Enabled = False
    Me.lbl_SetValC2_1.Location = New System.Drawing.Point(142, 172)
    Me.lbl_SetValC2_1.Name = "lbl_SetValC2_1"
    Me.lbl_SetValC2_1.Size = New System.Drawing.Size(92, 2)
    Me.lbl_SetValC2_1.TabIndex = 145
    Me.lbl_SetValC2_1.Text = "Label16"
    '
    'lbl_ToFSP079_71_48_2
    '
    Me.lbl_ToFSP079_71_48_2.AutoSize = True
    Me.lbl_ToFSP079_71_48_2.Location = New System.Drawing.Point(243, 126)
    Me.lbl_ToFSP079_71_48_2.Name = "lbl_ToFSP079_71_48_2"
    Me.lbl_ToFSP079_71_48_2.Size = New System.Drawing.Size(93, 13)
    Me.lbl_ToFSP079_71_48_2.TabIndex = 412
    Me.lbl_ToFSP079_71_48_2.Text = "to FSP079[71..48]"
    '
    'lbl_ToFSP079_71_48_1
    '
    Me.lbl_ToFSP079_71_48_1.BackColor = System.Drawing.Color.Black
    Me.lbl_ToFSP079_71_48_1.Enabled = False
    Me.lbl_ToFSP079_71_48_1.Location = New System.Drawing.Point(240, 140)
    Me.lbl_ToFSP079_71_48_1.Name = "lbl_ToFSP079_71_48_1"
    Me.lbl_ToFSP079_71_48_1.Size = New System.Drawing.Size(20, 2)
    Me.lbl_ToFSP079_71_48_1.TabIndex = 166
    Me.lbl_ToFSP079_71_48_1.Text = "Label63"
    '
    'lbl_DiffC1
    '
    Me.lbl_DiffC1.BackColor = System.Drawing.Color.Black
    Me.lbl_DiffC1.Enabled = False
    Me.lbl_DiffC1.Location = New System.Drawing.Point(233, 96)
    Me.lbl_DiffC1.Name = "lbl_DiffC1"
    Me.lbl_DiffC1.Size = New System.Drawing.Size(2, 33)
    Me.lbl_DiffC1.TabIndex = 282
    Me.lbl_DiffC1.Text = "Label51"
    '
    'lbl_InputC1
    '
    Me.lbl_InputC1.BackColor = System.Drawing.Color.Black
    Me.lbl_InputC1.Enabled = False
    Me.lbl_InputC1.Location = New System.Drawing.Point(253, 84)
    Me.lbl_InputC1.Name = "lbl_InputC1"
    Me.lbl_InputC1.Size = New System.Drawing.Size(83, 2)
    Me.lbl_InputC1.TabIndex = 166
    Me.lbl_InputC1.Text = "Label63"
    '
    'chk_ControllerLiveView
    '
    Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
    Me.chk_ControllerLiveView.Location = New System.Drawing.Point(782, 592)
    Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
    Me.chk_ControllerLiveView.Size = New System.Drawing.Size(103, 44)
    Me.chk_ControllerLiveView.TabIndex = 394
    Me.chk_ControllerLiveView.Text = "Live View"
    Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
    '
    'lvl_SetValue_B_V
    '
    Me.lvl_SetValue_B_V.AutoSize = True
    Me.lvl_SetValue_B_V.Location = New System.Drawing.Point(628, 587)
    Me.lvl_SetValue_B_V.Name = "lvl_SetValue_B_V"
    Me.lvl_SetValue_B_V.Size = New System.Drawing.Size(14, 13)
    Me.lvl_SetValue_B_V.TabIndex = 270
    Me.lvl_SetValue_B_V.Text = "V"
    '
    'lbl_SetValue_A_V
    '
    Me.lbl_SetValue_A_V.AutoSize = True
    Me.lbl_SetValue_A_V.Location = New System.Drawing.Point(628, 563)
    Me.lbl_SetValue_A_V.Name = "lbl_SetValue_A_V"
    Me.lbl_SetValue_A_V.Size = New System.Drawing.Size(14, 13)
    Me.lbl_SetValue_A_V.TabIndex = 269
    Me.lbl_SetValue_A_V.Text = "V"
    '
    'lbl_BlockingTimeForReclosing
    '
    Me.lbl_BlockingTimeForReclosing.AutoSize = True
    Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(248, 610)
    Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
    Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(130, 13)
    Me.lbl_BlockingTimeForReclosing.TabIndex = 268
    Me.lbl_BlockingTimeForReclosing.Text = "Blocking time for reclosing"
    '
    'lbl_BlockingTimeBeforeControllerEnables
    '
    Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
    Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(248, 586)
    Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
    Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(189, 13)
    Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 268
    Me.lbl_BlockingTimeBeforeControllerEnables.Text = "Blocking time before controller enables"
    '
    'lbl_ChargingTimeForTheCapacitorBank
    '
    Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
    Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(248, 562)
    Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
    Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(178, 13)
    Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 268
    Me.lbl_ChargingTimeForTheCapacitorBank.Text = "Charging time for the capacitor bank"
    '
    'lbl_BlockingTimeForReclosingSec
    '
    Me.lbl_BlockingTimeForReclosingSec.AutoSize = True
    Me.lbl_BlockingTimeForReclosingSec.Location = New System.Drawing.Point(506, 610)
    Me.lbl_BlockingTimeForReclosingSec.Name = "lbl_BlockingTimeForReclosingSec"
    Me.lbl_BlockingTimeForReclosingSec.Size = New System.Drawing.Size(27, 13)
    Me.lbl_BlockingTimeForReclosingSec.TabIndex = 268
    Me.lbl_BlockingTimeForReclosingSec.Text = "sec."
    '
    'lbl_BlockingTimeBeforeControllerEnablesSec
    '
    Me.lbl_BlockingTimeBeforeControllerEnablesSec.AutoSize = True
    Me.lbl_BlockingTimeBeforeControllerEnablesSec.Location = New System.Drawing.Point(506, 586)
    Me.lbl_BlockingTimeBeforeControllerEnablesSec.Name = "lbl_BlockingTimeBeforeControllerEnablesSec"
    Me.lbl_BlockingTimeBeforeControllerEnablesSec.Size = New System.Drawing.Size(27, 13)
    Me.lbl_BlockingTimeBeforeControllerEnablesSec.TabIndex = 268
    Me.lbl_BlockingTimeBeforeControllerEnablesSec.Text = "sec."
    '
    'lcl_ChargingTimeForTheCapacitorBankSec
    '
    Me.lcl_ChargingTimeForTheCapacitorBankSec.AutoSize = True
    Me.lcl_ChargingTimeForTheCapacitorBankSec.Location = New System.Drawing.Point(506, 562)
    Me.lcl_ChargingTimeForTheCapacitorBankSec.Name = "lcl_ChargingTimeForTheCapacitorBankSec"
    Me.lcl_ChargingTimeForTheCapacitorBankSec.Size = New System.Drawing.Size(27, 13)
    Me.lcl_ChargingTimeForTheCapacitorBankSec.TabIndex = 268
    Me.lcl_ChargingTimeForTheCapacitorBankSec.Text = "sec."
    '
    'btn_SendSetValueB
    '
    Me.btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
    Me.btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_SendSetValueB.Location = New System.Drawing.Point(652, 582)
    Me.btn_SendSetValueB.Name = "btn_SendSetValueB"
    Me.btn_SendSetValueB.Size = New System.Drawing.Size(89, 21)
    Me.btn_SendSetValueB.TabIndex = 265
    Me.btn_SendSetValueB.Text = "Send Value B"
    Me.btn_SendSetValueB.UseVisualStyleBackColor = True
    '
    'btn_SendSetValueA
    '
    Me.btn_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
    Me.btn_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_SendSetValueA.Location = New System.Drawing.Point(652, 559)
    Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
    Me.btn_SendSetValueA.Size = New System.Drawing.Size(89, 20)
    Me.btn_SendSetValueA.TabIndex = 263
    Me.btn_SendSetValueA.Text = "Send Value A"
    Me.btn_SendSetValueA.UseVisualStyleBackColor = True
    '
    'btn_WriteControllerConfigurationIntoModuleRAM
    '
    Me.btn_WriteControllerConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
    Me.btn_WriteControllerConfigurationIntoModuleRAM.Location = New System.Drawing.Point(918, 592)
    Me.btn_WriteControllerConfigurationIntoModuleRAM.Name = "btn_WriteControllerConfigurationIntoModuleRAM"
    Me.btn_WriteControllerConfigurationIntoModuleRAM.Size = New System.Drawing.Size(179, 44)
    Me.btn_WriteControllerConfigurationIntoModuleRAM.TabIndex = 249
    Me.btn_WriteControllerConfigurationIntoModuleRAM.Text = "Write Controller Configuration into module RAM"
    Me.btn_WriteControllerConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
    '
    'lbl_SetValC1_2
    '
    Me.lbl_SetValC1_2.BackColor = System.Drawing.Color.Black
    Me.lbl_SetValC1_2.Enabled = False
    Me.lbl_SetValC1_2.Location = New System.Drawing.Point(233, 25)
    Me.lbl_SetValC1_2.Name = "lbl_SetValC1_2"
    Me.lbl_SetValC1_2.Size = New System.Drawing.Size(2, 48)
    Me.lbl_SetValC1_2.TabIndex = 207
    Me.lbl_SetValC1_2.Text = "Label12"
    '
    'lbl_CurValC1
    '
    Me.lbl_CurValC1.BackColor = System.Drawing.Color.Black
    Me.lbl_CurValC1.Enabled = False
    Me.lbl_CurValC1.Location = New System.Drawing.Point(141, 84)
    Me.lbl_CurValC1.Name = "lbl_CurValC1"
    Me.lbl_CurValC1.Size = New System.Drawing.Size(72, 2)
    Me.lbl_CurValC1.TabIndex = 206
    Me.lbl_CurValC1.Text = "Label13"
    '
    'lbl_OutputAdderC1_2
    '
    Me.lbl_OutputAdderC1_2.BackColor = System.Drawing.Color.Black
    Me.lbl_OutputAdderC1_2.Enabled = False
    Me.lbl_OutputAdderC1_2.Location = New System.Drawing.Point(832, 50)
    Me.lbl_OutputAdderC1_2.Name = "lbl_OutputAdderC1_2"
    Me.lbl_OutputAdderC1_2.Size = New System.Drawing.Size(2, 30)
    Me.lbl_OutputAdderC1_2.TabIndex = 180
    Me.lbl_OutputAdderC1_2.Text = "Label33"
    '
    'lbl_SetValC1_1
    '
    Me.lbl_SetValC1_1.BackColor = System.Drawing.Color.Black
    Me.lbl_SetValC1_1.Enabled = False
    Me.lbl_SetValC1_1.Location = New System.Drawing.Point(142, 25)
    Me.lbl_SetValC1_1.Name = "lbl_SetValC1_1"
    Me.lbl_SetValC1_1.Size = New System.Drawing.Size(92, 2)
    Me.lbl_SetValC1_1.TabIndex = 145
    Me.lbl_SetValC1_1.Text = "Label16"
    '
    'lbl_OutPutC1_1
    '
    Me.lbl_OutPutC1_1.BackColor = System.Drawing.Color.Black
    Me.lbl_OutPutC1_1.Enabled = False
    Me.lbl_OutPutC1_1.Location = New System.Drawing.Point(506, 41)
    Me.lbl_OutPutC1_1.Name = "lbl_OutPutC1_1"
    Me.lbl_OutPutC1_1.Size = New System.Drawing.Size(258, 2)
    Me.lbl_OutPutC1_1.TabIndex = 280
    Me.lbl_OutPutC1_1.Text = "Label49"
    '
    'lbl_UdCorrActualValueInputC1_1
    '
    Me.lbl_UdCorrActualValueInputC1_1.BackColor = System.Drawing.Color.Black
    Me.lbl_UdCorrActualValueInputC1_1.Enabled = False
    Me.lbl_UdCorrActualValueInputC1_1.Location = New System.Drawing.Point(832, 103)
    Me.lbl_UdCorrActualValueInputC1_1.Name = "lbl_UdCorrActualValueInputC1_1"
    Me.lbl_UdCorrActualValueInputC1_1.Size = New System.Drawing.Size(2, 26)
    Me.lbl_UdCorrActualValueInputC1_1.TabIndex = 157
    Me.lbl_UdCorrActualValueInputC1_1.Text = "Label53"
    '
    'lbl_UdCorrActualValueInputC2_1
    '
    Me.lbl_UdCorrActualValueInputC2_1.BackColor = System.Drawing.Color.Black
    Me.lbl_UdCorrActualValueInputC2_1.Enabled = False
    Me.lbl_UdCorrActualValueInputC2_1.Location = New System.Drawing.Point(832, 252)
    Me.lbl_UdCorrActualValueInputC2_1.Name = "lbl_UdCorrActualValueInputC2_1"
    Me.lbl_UdCorrActualValueInputC2_1.Size = New System.Drawing.Size(2, 26)
    Me.lbl_UdCorrActualValueInputC2_1.TabIndex = 157
    Me.lbl_UdCorrActualValueInputC2_1.Text = "Label53"
    '
    'lbl_UdCorrActualValueInputC3_1
    '
    Me.lbl_UdCorrActualValueInputC3_1.BackColor = System.Drawing.Color.Black
    Me.lbl_UdCorrActualValueInputC3_1.Enabled = False
    Me.lbl_UdCorrActualValueInputC3_1.Location = New System.Drawing.Point(832, 399)
    Me.lbl_UdCorrActualValueInputC3_1.Name = "lbl_UdCorrActualValueInputC3_1"
    Me.lbl_UdCorrActualValueInputC3_1.Size = New System.Drawing.Size(2, 26)
    Me.lbl_UdCorrActualValueInputC3_1.TabIndex = 157
    Me.lbl_UdCorrActualValueInputC3_1.Text = "Label53"
    '
    'lbl_UdCorrCtrlValue_C3
    '
    Me.lbl_UdCorrCtrlValue_C3.AutoSize = True
    Me.lbl_UdCorrCtrlValue_C3.Location = New System.Drawing.Point(915, 380)
    Me.lbl_UdCorrCtrlValue_C3.Name = "lbl_UdCorrCtrlValue_C3"
    Me.lbl_UdCorrCtrlValue_C3.Size = New System.Drawing.Size(101, 13)
    Me.lbl_UdCorrCtrlValue_C3.TabIndex = 412
    Me.lbl_UdCorrCtrlValue_C3.Text = "UdCorrCtrlValue_C3"
    '
    'lbl_UdCorrCtrlValue_C2
    '
    Me.lbl_UdCorrCtrlValue_C2.AutoSize = True
    Me.lbl_UdCorrCtrlValue_C2.Location = New System.Drawing.Point(915, 233)
    Me.lbl_UdCorrCtrlValue_C2.Name = "lbl_UdCorrCtrlValue_C2"
    Me.lbl_UdCorrCtrlValue_C2.Size = New System.Drawing.Size(101, 13)
    Me.lbl_UdCorrCtrlValue_C2.TabIndex = 412
    Me.lbl_UdCorrCtrlValue_C2.Text = "UdCorrCtrlValue_C2"
    '
    'lbl_UdCorrOutputC3
    '
    Me.lbl_UdCorrOutputC3.BackColor = System.Drawing.Color.Black
    Me.lbl_UdCorrOutputC3.Enabled = False
    Me.lbl_UdCorrOutputC3.Location = New System.Drawing.Point(893, 386)
    Me.lbl_UdCorrOutputC3.Name = "lbl_UdCorrOutputC3"
    Me.lbl_UdCorrOutputC3.Size = New System.Drawing.Size(20, 2)
    Me.lbl_UdCorrOutputC3.TabIndex = 280
    Me.lbl_UdCorrOutputC3.Text = "Label49"
    '
    'lbl_UdCorrOutputC2
    '
    Me.lbl_UdCorrOutputC2.BackColor = System.Drawing.Color.Black
    Me.lbl_UdCorrOutputC2.Enabled = False
    Me.lbl_UdCorrOutputC2.Location = New System.Drawing.Point(893, 239)
    Me.lbl_UdCorrOutputC2.Name = "lbl_UdCorrOutputC2"
    Me.lbl_UdCorrOutputC2.Size = New System.Drawing.Size(20, 2)
    Me.lbl_UdCorrOutputC2.TabIndex = 280
    Me.lbl_UdCorrOutputC2.Text = "Label49"
    '
    'lbl_UdCorrOutputC1
    '
    Me.lbl_UdCorrOutputC1.BackColor = System.Drawing.Color.Black
    Me.lbl_UdCorrOutputC1.Enabled = False
    Me.lbl_UdCorrOutputC1.Location = New System.Drawing.Point(893, 90)
    Me.lbl_UdCorrOutputC1.Name = "lbl_UdCorrOutputC1"
    Me.lbl_UdCorrOutputC1.Size = New System.Drawing.Size(20, 2)
    Me.lbl_UdCorrOutputC1.TabIndex = 280
    Me.lbl_UdCorrOutputC1.Text = "Label49"
    '
    'lbl_TimeSettingsHeadline
    '
    Me.lbl_TimeSettingsHeadline.AutoSize = True
  End Sub

#End Region 'Initialize form


End Class
End Namespace
