Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices
Imports ShowMsg
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Imaging
Imports System.Resources
Imports Power_Config_Advanced.PathconfigurationEngine
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Net.Mail

Namespace Power_Config_Advanced
Partial Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form

#Region "Initialize Component"


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(254, 451)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(176, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 269
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "ChargingTimeForTheCapacitorBank"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(1024, 354)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(2, 20)
        Me.Label44.TabIndex = 255
        Me.Label44.Text = "Label44"
        '
        'chk_SourceThreePhaseSync
        '
        Me.chk_SourceThreePhaseSync.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_SourceThreePhaseSync.Location = New System.Drawing.Point(962, 374)
        Me.chk_SourceThreePhaseSync.Name = "chk_SourceThreePhaseSync"
        Me.chk_SourceThreePhaseSync.Size = New System.Drawing.Size(128, 36)
        Me.chk_SourceThreePhaseSync.TabIndex = 254
        Me.chk_SourceThreePhaseSync.Text = "External Three-Phase-Sync"
        Me.chk_SourceThreePhaseSync.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_SourceThreePhaseSync.UseVisualStyleBackColor = True
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(447, 520)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 252
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(447, 496)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 251
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(447, 448)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 249
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_WaitTime2Value
        '
        Me.tbo_WaitTime2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_WaitTime2Value.Location = New System.Drawing.Point(447, 472)
        Me.tbo_WaitTime2Value.Name = "tbo_WaitTime2Value"
        Me.tbo_WaitTime2Value.Size = New System.Drawing.Size(62, 20)
        Me.tbo_WaitTime2Value.TabIndex = 250
        Me.tbo_WaitTime2Value.Text = "0"
        Me.tbo_WaitTime2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteConfigurationIntoModuelRAM
        '
        Me.btn_WriteConfigurationIntoModuelRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteConfigurationIntoModuelRAM.Location = New System.Drawing.Point(681, 549)
        Me.btn_WriteConfigurationIntoModuelRAM.Name = "btn_WriteConfigurationIntoModuelRAM"
        Me.btn_WriteConfigurationIntoModuelRAM.Size = New System.Drawing.Size(166, 44)
        Me.btn_WriteConfigurationIntoModuelRAM.TabIndex = 248
        Me.btn_WriteConfigurationIntoModuelRAM.Text = "Write configuration into module RAM"
        Me.btn_WriteConfigurationIntoModuelRAM.UseVisualStyleBackColor = True
        '
        'btn_WriteDACConfigurationIntoModuelRAM
        '
        Me.btn_WriteDACConfigurationIntoModuelRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteDACConfigurationIntoModuelRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteDACConfigurationIntoModuelRAM.Location = New System.Drawing.Point(38, 551)
        Me.btn_WriteDACConfigurationIntoModuelRAM.Name = "btn_WriteDACConfigurationIntoModuelRAM"
        Me.btn_WriteDACConfigurationIntoModuelRAM.Size = New System.Drawing.Size(190, 44)
        Me.btn_WriteDACConfigurationIntoModuelRAM.TabIndex = 247
        Me.btn_WriteDACConfigurationIntoModuelRAM.Text = "Write DAC configuration into module RAM"
        Me.btn_WriteDACConfigurationIntoModuelRAM.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueD
        '
        Me.btn_SendSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueD.Location = New System.Drawing.Point(681, 519)
        Me.btn_SendSetValueD.Name = "btn_SendSetValueD"
        Me.btn_SendSetValueD.Size = New System.Drawing.Size(166, 20)
        Me.btn_SendSetValueD.TabIndex = 242
        Me.btn_SendSetValueD.Text = "Setvalue D"
        Me.btn_SendSetValueD.UseVisualStyleBackColor = True
        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(540, 519)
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
        Me.btn_SendSetValueC.Location = New System.Drawing.Point(681, 494)
        Me.btn_SendSetValueC.Name = "btn_SendSetValueC"
        Me.btn_SendSetValueC.Size = New System.Drawing.Size(166, 20)
        Me.btn_SendSetValueC.TabIndex = 240
        Me.btn_SendSetValueC.Text = "Setvalue C"
        Me.btn_SendSetValueC.UseVisualStyleBackColor = True
        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(540, 495)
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
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(681, 470)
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
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(681, 447)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(166, 20)
        Me.btn_SendSetValueA.TabIndex = 236
        Me.btn_SendSetValueA.Text = "Setvalue A"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(540, 447)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 235
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(540, 471)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 237
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(44, 433)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(94, 13)
        Me.Label123.TabIndex = 234
        Me.Label123.Text = "DAC Configuration"
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(38, 497)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 232
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(38, 473)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 231
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(38, 449)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 230
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(38, 520)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 233
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(908, 350)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(2, 33)
        Me.Label43.TabIndex = 229
        Me.Label43.Text = "Label43"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(908, 348)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 2)
        Me.Label42.TabIndex = 228
        Me.Label42.Text = "Label42"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(908, 336)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 2)
        Me.Label41.TabIndex = 227
        Me.Label41.Text = "Label41"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(908, 296)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(2, 42)
        Me.Label40.TabIndex = 226
        Me.Label40.Text = "Label40"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(580, 99)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(6, 6)
        Me.Label39.TabIndex = 224
        Me.Label39.Text = "Label39"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(582, 183)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 2)
        Me.Label20.TabIndex = 223
        Me.Label20.Text = "Label20"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(890, 381)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 2)
        Me.Label19.TabIndex = 221
        Me.Label19.Text = "Label19"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(741, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(2, 12)
        Me.Label17.TabIndex = 212
        Me.Label17.Text = "Label17"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(145, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 2)
        Me.Label11.TabIndex = 208
        Me.Label11.Text = "Label11"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(582, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(2, 82)
        Me.Label14.TabIndex = 207
        Me.Label14.Text = "Label12"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(181, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 57)
        Me.Label12.TabIndex = 207
        Me.Label12.Text = "Label12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(181, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 2)
        Me.Label13.TabIndex = 206
        Me.Label13.Text = "Label13"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(890, 296)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 2)
        Me.Label38.TabIndex = 186
        Me.Label38.Text = "Label38"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(732, 136)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 2)
        Me.Label35.TabIndex = 184
        Me.Label35.Text = "Label35"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(741, 124)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 2)
        Me.Label37.TabIndex = 182
        Me.Label37.Text = "Label37"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(733, 99)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 2)
        Me.Label32.TabIndex = 181
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(741, 101)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 17)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(741, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 2)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Label34"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(321, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 2)
        Me.Label15.TabIndex = 151
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(146, 101)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 2)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Label16"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(525, 101)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(80, 2)
        Me.Label63.TabIndex = 166
        Me.Label63.Text = "Label63"
        '
        'MuxControlController2Adder1Mux1
        '
        Me.MuxControlController2Adder1Mux1.Location = New System.Drawing.Point(604, 264)
        Me.MuxControlController2Adder1Mux1.Name = "MuxControlController2Adder1Mux1"
        Me.MuxControlController2Adder1Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder1Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder1Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder1Mux1.piControlLargeWidth = 190
        Me.MuxControlController2Adder1Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder1Mux1.psControlName = "Multiplexer"
        Me.MuxControlController2Adder1Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder1Mux1.TabIndex = 290
        '
        'MuxControlController2Adder1Mux2
        '
        Me.MuxControlController2Adder1Mux2.Location = New System.Drawing.Point(604, 300)
        Me.MuxControlController2Adder1Mux2.Name = "MuxControlController2Adder1Mux2"
        Me.MuxControlController2Adder1Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder1Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder1Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder1Mux2.piControlLargeWidth = 190
        Me.MuxControlController2Adder1Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder1Mux2.psControlName = "Multiplexer"
        Me.MuxControlController2Adder1Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder1Mux2.TabIndex = 291
        '
        'MuxControlController2Adder2Mux1
        '
        Me.MuxControlController2Adder2Mux1.Location = New System.Drawing.Point(604, 347)
        Me.MuxControlController2Adder2Mux1.Name = "MuxControlController2Adder2Mux1"
        Me.MuxControlController2Adder2Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder2Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder2Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder2Mux1.piControlLargeWidth = 190
        Me.MuxControlController2Adder2Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder2Mux1.psControlName = "Multiplexer"
        Me.MuxControlController2Adder2Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder2Mux1.TabIndex = 307
        '
        'MuxControlController2Adder2Mux2
        '
        Me.MuxControlController2Adder2Mux2.Location = New System.Drawing.Point(604, 386)
        Me.MuxControlController2Adder2Mux2.Name = "MuxControlController2Adder2Mux2"
        Me.MuxControlController2Adder2Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder2Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder2Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder2Mux2.piControlLargeWidth = 190
        Me.MuxControlController2Adder2Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder2Mux2.psControlName = "Multiplexer"
        Me.MuxControlController2Adder2Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder2Mux2.TabIndex = 308
        '
        'MuxControlController1Adder1Mux1
        '
        Me.MuxControlController1Adder1Mux1.Location = New System.Drawing.Point(604, 88)
        Me.MuxControlController1Adder1Mux1.Name = "MuxControlController1Adder1Mux1"
        Me.MuxControlController1Adder1Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder1Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder1Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder1Mux1.piControlLargeWidth = 190
        Me.MuxControlController1Adder1Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder1Mux1.psControlName = "Multiplexer"
        Me.MuxControlController1Adder1Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder1Mux1.TabIndex = 164
        '
        'MuxControlController1Adder1Mux2
        '
        Me.MuxControlController1Adder1Mux2.Location = New System.Drawing.Point(604, 124)
        Me.MuxControlController1Adder1Mux2.Name = "MuxControlController1Adder1Mux2"
        Me.MuxControlController1Adder1Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder1Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder1Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder1Mux2.piControlLargeWidth = 190
        Me.MuxControlController1Adder1Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder1Mux2.psControlName = "Multiplexer"
        Me.MuxControlController1Adder1Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder1Mux2.TabIndex = 165
        '
        'MuxControlController1Adder2Mux1
        '
        Me.MuxControlController1Adder2Mux1.Location = New System.Drawing.Point(604, 171)
        Me.MuxControlController1Adder2Mux1.Name = "MuxControlController1Adder2Mux1"
        Me.MuxControlController1Adder2Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder2Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder2Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder2Mux1.piControlLargeWidth = 190
        Me.MuxControlController1Adder2Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder2Mux1.psControlName = "Multiplexer"
        Me.MuxControlController1Adder2Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder2Mux1.TabIndex = 213
        '
        'MuxControlController1Adder2Mux2
        '
        Me.MuxControlController1Adder2Mux2.Location = New System.Drawing.Point(604, 210)
        Me.MuxControlController1Adder2Mux2.Name = "MuxControlController1Adder2Mux2"
        Me.MuxControlController1Adder2Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder2Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder2Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder2Mux2.piControlLargeWidth = 190
        Me.MuxControlController1Adder2Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder2Mux2.psControlName = "Multiplexer"
        Me.MuxControlController1Adder2Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder2Mux2.TabIndex = 214
        '
        'MuxControlController2ActualValue
        '
        Me.MuxControlController2ActualValue.Location = New System.Drawing.Point(17, 263)
        Me.MuxControlController2ActualValue.Name = "MuxControlController2ActualValue"
        Me.MuxControlController2ActualValue.pbExpandControlButtonVisible = False
        Me.MuxControlController2ActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2ActualValue.pbUserChangedControlSettings = False
        Me.MuxControlController2ActualValue.piControlLargeWidth = 190
        Me.MuxControlController2ActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2ActualValue.psControlName = "Multiplexer"
        Me.MuxControlController2ActualValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2ActualValue.TabIndex = 300
        '
        'MuxControlController2SetValue
        '
        Me.MuxControlController2SetValue.Location = New System.Drawing.Point(17, 203)
        Me.MuxControlController2SetValue.Name = "MuxControlController2SetValue"
        Me.MuxControlController2SetValue.pbExpandControlButtonVisible = False
        Me.MuxControlController2SetValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2SetValue.pbUserChangedControlSettings = False
        Me.MuxControlController2SetValue.piControlLargeWidth = 190
        Me.MuxControlController2SetValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2SetValue.psControlName = "Multiplexer"
        Me.MuxControlController2SetValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2SetValue.TabIndex = 287
        '
        'MuxControlController1ActualValue
        '
        Me.MuxControlController1ActualValue.Location = New System.Drawing.Point(17, 87)
        Me.MuxControlController1ActualValue.Name = "MuxControlController1ActualValue"
        Me.MuxControlController1ActualValue.pbExpandControlButtonVisible = False
        Me.MuxControlController1ActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1ActualValue.pbUserChangedControlSettings = False
        Me.MuxControlController1ActualValue.piControlLargeWidth = 190
        Me.MuxControlController1ActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1ActualValue.psControlName = "Multiplexer"
        Me.MuxControlController1ActualValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1ActualValue.TabIndex = 192
        '
        'MuxControlController1SetValue
        '
        Me.MuxControlController1SetValue.Location = New System.Drawing.Point(17, 27)
        Me.MuxControlController1SetValue.Name = "MuxControlController1SetValue"
        Me.MuxControlController1SetValue.pbExpandControlButtonVisible = False
        Me.MuxControlController1SetValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1SetValue.pbUserChangedControlSettings = False
        Me.MuxControlController1SetValue.piControlLargeWidth = 190
        Me.MuxControlController1SetValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1SetValue.psControlName = "Multiplexer"
        Me.MuxControlController1SetValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1SetValue.TabIndex = 142
        '
        'Adder2Controller2Control
        '
        Me.Adder2Controller2Control.Location = New System.Drawing.Point(761, 369)
        Me.Adder2Controller2Control.Name = "Adder2Controller2Control"
        Me.Adder2Controller2Control.pbUserChangedControlSettings = False
        Me.Adder2Controller2Control.pdMaxVoltValue = 11.0R
        Me.Adder2Controller2Control.pdMinVoltValue = -11.0R
        Me.Adder2Controller2Control.pdUoMaxValue = 10.0R
        Me.Adder2Controller2Control.pdUoMinValue = -10.0R
        Me.Adder2Controller2Control.psControlName = "Adder"
        Me.Adder2Controller2Control.psMaxValueLabelText = "Max. value"
        Me.Adder2Controller2Control.psMinValueLabelText = "Min. value"
        Me.Adder2Controller2Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder2Controller2Control.TabIndex = 309
        '
        'Adder1Controller2Control
        '
        Me.Adder1Controller2Control.Location = New System.Drawing.Point(761, 284)
        Me.Adder1Controller2Control.Name = "Adder1Controller2Control"
        Me.Adder1Controller2Control.pbUserChangedControlSettings = False
        Me.Adder1Controller2Control.pdMaxVoltValue = 11.0R
        Me.Adder1Controller2Control.pdMinVoltValue = -11.0R
        Me.Adder1Controller2Control.pdUoMaxValue = 10.0R
        Me.Adder1Controller2Control.pdUoMinValue = -10.0R
        Me.Adder1Controller2Control.psControlName = "Adder"
        Me.Adder1Controller2Control.psMaxValueLabelText = "Max. value"
        Me.Adder1Controller2Control.psMinValueLabelText = "Min. value"
        Me.Adder1Controller2Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder1Controller2Control.TabIndex = 293
        '
        'StaticConverterControl1
        '
        Me.StaticConverterControl1.Location = New System.Drawing.Point(927, 331)
        Me.StaticConverterControl1.Name = "StaticConverterControl1"
        Me.StaticConverterControl1.pbSyncEdgeMux = False
        Me.StaticConverterControl1.pbUserChangedControlSettings = False
        Me.StaticConverterControl1.pdControllerBlockValue = 0.0R
        Me.StaticConverterControl1.pdMaxVoltValue = 11.0R
        Me.StaticConverterControl1.pdMinVoltValue = -11.0R
        Me.StaticConverterControl1.pdRearEndpos = 0.0R
        Me.StaticConverterControl1.plGlobal_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plGlobal_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plGlobal_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL1_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL1_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL2_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL2_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL3_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL3_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.psControllerBlockValueLabelText = "Blockvalue"
        Me.StaticConverterControl1.psControlName = Nothing
        Me.StaticConverterControl1.psRearEndposLabelText = "Rear endpos"
        Me.StaticConverterControl1.Size = New System.Drawing.Size(200, 25)
        Me.StaticConverterControl1.TabIndex = 225
        '
        'Adder2Controller1Control
        '
        Me.Adder2Controller1Control.Location = New System.Drawing.Point(761, 193)
        Me.Adder2Controller1Control.Name = "Adder2Controller1Control"
        Me.Adder2Controller1Control.pbUserChangedControlSettings = False
        Me.Adder2Controller1Control.pdMaxVoltValue = 11.0R
        Me.Adder2Controller1Control.pdMinVoltValue = -11.0R
        Me.Adder2Controller1Control.pdUoMaxValue = 10.0R
        Me.Adder2Controller1Control.pdUoMinValue = -10.0R
        Me.Adder2Controller1Control.psControlName = "Adder"
        Me.Adder2Controller1Control.psMaxValueLabelText = "Max. value"
        Me.Adder2Controller1Control.psMinValueLabelText = "Min. value"
        Me.Adder2Controller1Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder2Controller1Control.TabIndex = 215
        '
        'Adder1Controller1Control
        '
        Me.Adder1Controller1Control.Location = New System.Drawing.Point(761, 108)
        Me.Adder1Controller1Control.Name = "Adder1Controller1Control"
        Me.Adder1Controller1Control.pbUserChangedControlSettings = False
        Me.Adder1Controller1Control.pdMaxVoltValue = 11.0R
        Me.Adder1Controller1Control.pdMinVoltValue = -11.0R
        Me.Adder1Controller1Control.pdUoMaxValue = 10.0R
        Me.Adder1Controller1Control.pdUoMinValue = -10.0R
        Me.Adder1Controller1Control.psControlName = "Adder"
        Me.Adder1Controller1Control.psMaxValueLabelText = "Max. value"
        Me.Adder1Controller1Control.psMinValueLabelText = "Min. value"
        Me.Adder1Controller1Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder1Controller1Control.TabIndex = 178
        '
        'DifferenceMultiplierController2
        '
        Me.DifferenceMultiplierController2.Location = New System.Drawing.Point(203, 263)
        Me.DifferenceMultiplierController2.Name = "DifferenceMultiplierController2"
        Me.DifferenceMultiplierController2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController2.psControlName = "Multiplier"
        Me.DifferenceMultiplierController2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController2.TabIndex = 286
        '
        'PiController2Control
        '
        Me.PiController2Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController2Control.Location = New System.Drawing.Point(347, 205)
        Me.PiController2Control.Name = "PiController2Control"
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
        'DifferenceMultiplierController1
        '
        Me.DifferenceMultiplierController1.Location = New System.Drawing.Point(203, 87)
        Me.DifferenceMultiplierController1.Name = "DifferenceMultiplierController1"
        Me.DifferenceMultiplierController1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController1.psControlName = "Multiplier"
        Me.DifferenceMultiplierController1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController1.TabIndex = 139
        '
        'PiController1Control
        '
        Me.PiController1Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController1Control.Location = New System.Drawing.Point(347, 29)
        Me.PiController1Control.Name = "PiController1Control"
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
        'TabHighspeedConfiguartion
        '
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
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_B2B_Master2Slave_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_B2B_Master2Slave_USI5)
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
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label176)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label109)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label106)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label107)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label108)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label111)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_Slave2Master_USI1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label105)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label104)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_Master2Slave_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label103)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_Master2Slave_USI5)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label102)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_Master2Slave_USI2)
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
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_B2BSlave2Master_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_Slave2Master_USI2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_B2BSlave2Master_USI5)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_Master2Slave_USI1)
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
        Me.TabHighspeedConfiguartion.Size = New System.Drawing.Size(1205, 601)
        Me.TabHighspeedConfiguartion.TabIndex = 3
        Me.TabHighspeedConfiguartion.Text = "USI Highspeed Configuration"
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.Color.Black
        Me.Label152.Enabled = False
        Me.Label152.Location = New System.Drawing.Point(737, 430)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(40, 2)
        Me.Label152.TabIndex = 428
        Me.Label152.Text = "Label60"
        '
        'Label153
        '
        Me.Label153.BackColor = System.Drawing.Color.Black
        Me.Label153.Enabled = False
        Me.Label153.Location = New System.Drawing.Point(755, 428)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(6, 6)
        Me.Label153.TabIndex = 427
        Me.Label153.Text = "Label153"
        '
        'Label154
        '
        Me.Label154.BackColor = System.Drawing.Color.Black
        Me.Label154.Enabled = False
        Me.Label154.Location = New System.Drawing.Point(755, 512)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(6, 6)
        Me.Label154.TabIndex = 426
        Me.Label154.Text = "Label154"
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.Black
        Me.Label155.Enabled = False
        Me.Label155.Location = New System.Drawing.Point(755, 472)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(6, 6)
        Me.Label155.TabIndex = 425
        Me.Label155.Text = "Label155"
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.Black
        Me.Label156.Enabled = False
        Me.Label156.Location = New System.Drawing.Point(757, 561)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(20, 2)
        Me.Label156.TabIndex = 424
        Me.Label156.Text = "Label60"
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.Black
        Me.Label157.Enabled = False
        Me.Label157.Location = New System.Drawing.Point(757, 514)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(20, 2)
        Me.Label157.TabIndex = 422
        Me.Label157.Text = "Label60"
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.Black
        Me.Label158.Enabled = False
        Me.Label158.Location = New System.Drawing.Point(738, 474)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(40, 2)
        Me.Label158.TabIndex = 423
        Me.Label158.Text = "Label60"
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.Black
        Me.Label159.Enabled = False
        Me.Label159.Location = New System.Drawing.Point(757, 431)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(2, 130)
        Me.Label159.TabIndex = 421
        Me.Label159.Text = "Label33"
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.Black
        Me.Label160.Enabled = False
        Me.Label160.Location = New System.Drawing.Point(960, 561)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(10, 2)
        Me.Label160.TabIndex = 419
        Me.Label160.Text = "Label59"
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.Black
        Me.Label161.Enabled = False
        Me.Label161.Location = New System.Drawing.Point(961, 476)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(10, 2)
        Me.Label161.TabIndex = 420
        Me.Label161.Text = "Label59"
        '
        'Label162
        '
        Me.Label162.BackColor = System.Drawing.Color.Black
        Me.Label162.Enabled = False
        Me.Label162.Location = New System.Drawing.Point(959, 516)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(10, 2)
        Me.Label162.TabIndex = 418
        Me.Label162.Text = "Label60"
        '
        'Label163
        '
        Me.Label163.BackColor = System.Drawing.Color.Black
        Me.Label163.Enabled = False
        Me.Label163.Location = New System.Drawing.Point(960, 431)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(10, 2)
        Me.Label163.TabIndex = 417
        Me.Label163.Text = "Label60"
        '
        'btn_B2B_Master2Slave_USI6
        '
        Me.btn_B2B_Master2Slave_USI6.Enabled = False
        Me.btn_B2B_Master2Slave_USI6.Location = New System.Drawing.Point(989, 526)
        Me.btn_B2B_Master2Slave_USI6.Name = "btn_B2B_Master2Slave_USI6"
        Me.btn_B2B_Master2Slave_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_B2B_Master2Slave_USI6.TabIndex = 415
        Me.btn_B2B_Master2Slave_USI6.Text = "Master to Slave USI 6"
        Me.btn_B2B_Master2Slave_USI6.UseVisualStyleBackColor = True
        '
        'btn_B2B_Master2Slave_USI5
        '
        Me.btn_B2B_Master2Slave_USI5.Enabled = False
        Me.btn_B2B_Master2Slave_USI5.Location = New System.Drawing.Point(989, 442)
        Me.btn_B2B_Master2Slave_USI5.Name = "btn_B2B_Master2Slave_USI5"
        Me.btn_B2B_Master2Slave_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_B2B_Master2Slave_USI5.TabIndex = 416
        Me.btn_B2B_Master2Slave_USI5.Text = "Master to Slave USI 5"
        Me.btn_B2B_Master2Slave_USI5.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.BackColor = System.Drawing.Color.Black
        Me.Label164.Enabled = False
        Me.Label164.Location = New System.Drawing.Point(968, 544)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(2, 17)
        Me.Label164.TabIndex = 413
        Me.Label164.Text = "Label36"
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.Black
        Me.Label165.Enabled = False
        Me.Label165.Location = New System.Drawing.Point(969, 459)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(2, 17)
        Me.Label165.TabIndex = 414
        Me.Label165.Text = "Label36"
        '
        'Label166
        '
        Me.Label166.BackColor = System.Drawing.Color.Black
        Me.Label166.Enabled = False
        Me.Label166.Location = New System.Drawing.Point(968, 544)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(20, 2)
        Me.Label166.TabIndex = 411
        Me.Label166.Text = "Label37"
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.Black
        Me.Label167.Enabled = False
        Me.Label167.Location = New System.Drawing.Point(969, 459)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(20, 2)
        Me.Label167.TabIndex = 412
        Me.Label167.Text = "Label37"
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.Black
        Me.Label168.Enabled = False
        Me.Label168.Location = New System.Drawing.Point(968, 516)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(2, 19)
        Me.Label168.TabIndex = 409
        Me.Label168.Text = "Label33"
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.Black
        Me.Label169.Enabled = False
        Me.Label169.Location = New System.Drawing.Point(968, 533)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(20, 2)
        Me.Label169.TabIndex = 407
        Me.Label169.Text = "Label34"
        '
        'Label170
        '
        Me.Label170.BackColor = System.Drawing.Color.Black
        Me.Label170.Enabled = False
        Me.Label170.Location = New System.Drawing.Point(969, 431)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(2, 19)
        Me.Label170.TabIndex = 410
        Me.Label170.Text = "Label33"
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.Black
        Me.Label171.Enabled = False
        Me.Label171.Location = New System.Drawing.Point(969, 448)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(20, 2)
        Me.Label171.TabIndex = 408
        Me.Label171.Text = "Label34"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(779, 532)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(159, 13)
        Me.Label172.TabIndex = 397
        Me.Label172.Text = "Board to Board Output Lowword"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(779, 488)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(161, 13)
        Me.Label173.TabIndex = 399
        Me.Label173.Text = "Board to Board Output Highword"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(779, 448)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(159, 13)
        Me.Label174.TabIndex = 398
        Me.Label174.Text = "Board to Board Output Lowword"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(779, 404)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(161, 13)
        Me.Label175.TabIndex = 400
        Me.Label175.Text = "Board to Board Output Highword"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(561, 404)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(82, 13)
        Me.Label176.TabIndex = 396
        Me.Label176.Text = "ADC Multiplexer"
        '
        'BtB_MasterToSlaveMuxControl4
        '
        Me.BtB_MasterToSlaveMuxControl4.Location = New System.Drawing.Point(775, 549)
        Me.BtB_MasterToSlaveMuxControl4.Name = "BtB_MasterToSlaveMuxControl4"
        Me.BtB_MasterToSlaveMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl4.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl4.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl4.Size = New System.Drawing.Size(190, 25)

    End Sub

#End Region

End Class
End Namespace
