Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.btn_DefineHS_DummyModuleUSI3.Location = New System.Drawing.Point(278, 105)
        Me.btn_DefineHS_DummyModuleUSI3.Name = "btn_DefineHS_DummyModuleUSI3"
        Me.btn_DefineHS_DummyModuleUSI3.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI3.TabIndex = 575
        Me.btn_DefineHS_DummyModuleUSI3.Text = "Slave USI 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI3.UseVisualStyleBackColor = True
        '
        'lbl_ADC_SendingHS_B
        '
        Me.lbl_ADC_SendingHS_B.AutoSize = True
        Me.lbl_ADC_SendingHS_B.Location = New System.Drawing.Point(640, 201)
        Me.lbl_ADC_SendingHS_B.Name = "lbl_ADC_SendingHS_B"
        Me.lbl_ADC_SendingHS_B.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ADC_SendingHS_B.TabIndex = 557
        Me.lbl_ADC_SendingHS_B.Text = "ADC Multiplexer B"
        '
        'lbl_SendingHighSpeedData
        '
        Me.lbl_SendingHighSpeedData.AutoSize = True
        Me.lbl_SendingHighSpeedData.Location = New System.Drawing.Point(640, 105)
        Me.lbl_SendingHighSpeedData.Name = "lbl_SendingHighSpeedData"
        Me.lbl_SendingHighSpeedData.Size = New System.Drawing.Size(219, 39)
        Me.lbl_SendingHighSpeedData.TabIndex = 556
        Me.lbl_SendingHighSpeedData.Text = "Below is defined which intenal data should " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be connected t" & _
            "o which outgoing HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (USI Slave 1 or" & _
            " 3). "
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(161, 301)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 553
        Me.Label103.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(161, 261)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 551
        Me.Label85.Text = "Label60"
        '
        'lbl_ReceivedHighSpeedData
        '
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(28, 182)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 550
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "should be con" & _
            "nected to which internal HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (A-B). "
        '
        'lbl_USIHighSpeedChCfg
        '
        Me.lbl_USIHighSpeedChCfg.AutoSize = True
        Me.lbl_USIHighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(3, 23)
        Me.lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
        Me.lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(432, 25)
        Me.lbl_USIHighSpeedChCfg.TabIndex = 517
        Me.lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
        '
        'btn_SendingHS_USI1
        '
        Me.btn_SendingHS_USI1.Enabled = False
        Me.btn_SendingHS_USI1.Location = New System.Drawing.Point(1030, 191)
        Me.btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
        Me.btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI1.TabIndex = 390
        Me.btn_SendingHS_USI1.Text = "Slave USI 1"
        Me.btn_SendingHS_USI1.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(825, 178)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 374
        Me.Label91.Text = "Label91"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(825, 262)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(6, 6)
        Me.Label90.TabIndex = 373
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(825, 222)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 372
        Me.Label89.Text = "Label89"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(971, 311)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(40, 2)
        Me.Label71.TabIndex = 368
        Me.Label71.Text = "Label59"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(972, 226)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(40, 2)
        Me.Label59.TabIndex = 370
        Me.Label59.Text = "Label59"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Black
        Me.Label88.Enabled = False
        Me.Label88.Location = New System.Drawing.Point(827, 311)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 2)
        Me.Label88.TabIndex = 362
        Me.Label88.Text = "Label60"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(827, 264)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 363
        Me.Label87.Text = "Label60"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(808, 224)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 360
        Me.Label86.Text = "Label60"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Black
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(971, 266)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 2)
        Me.Label70.TabIndex = 367
        Me.Label70.Text = "Label60"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(972, 181)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(40, 2)
        Me.Label60.TabIndex = 365
        Me.Label60.Text = "Label60"
        '
        'btn_SendingHS_USI3
        '
        Me.btn_SendingHS_USI3.Enabled = False
        Me.btn_SendingHS_USI3.Location = New System.Drawing.Point(1030, 277)
        Me.btn_SendingHS_USI3.Name = "btn_SendingHS_USI3"
        Me.btn_SendingHS_USI3.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI3.TabIndex = 356
        Me.btn_SendingHS_USI3.Text = "Slave USI 3"
        Me.btn_SendingHS_USI3.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(1009, 294)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 17)
        Me.Label69.TabIndex = 354
        Me.Label69.Text = "Label36"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(1010, 209)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 352
        Me.Label61.Text = "Label36"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(1009, 294)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 2)
        Me.Label68.TabIndex = 348
        Me.Label68.Text = "Label37"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(1010, 209)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 350
        Me.Label62.Text = "Label37"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(1009, 266)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 19)
        Me.Label67.TabIndex = 344
        Me.Label67.Text = "Label33"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Enabled = False
        Me.Label84.Location = New System.Drawing.Point(827, 182)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(2, 129)
        Me.Label84.TabIndex = 347
        Me.Label84.Text = "Label33"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(1009, 283)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 2)
        Me.Label66.TabIndex = 339
        Me.Label66.Text = "Label34"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(1010, 181)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 345
        Me.Label64.Text = "Label33"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(1010, 198)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 342
        Me.Label65.Text = "Label34"
        '
        'lbl_ADC_SendingHS_A
        '
        Me.lbl_ADC_SendingHS_A.AutoSize = True
        Me.lbl_ADC_SendingHS_A.Location = New System.Drawing.Point(640, 155)
        Me.lbl_ADC_SendingHS_A.Name = "lbl_ADC_SendingHS_A"
        Me.lbl_ADC_SendingHS_A.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ADC_SendingHS_A.TabIndex = 316
        Me.lbl_ADC_SendingHS_A.Text = "ADC Multiplexer A"
        '
        'lbl_SendingHS_USI3_dw
        '
        Me.lbl_SendingHS_USI3_dw.AutoSize = True
        Me.lbl_SendingHS_USI3_dw.Location = New System.Drawing.Point(849, 283)
        Me.lbl_SendingHS_USI3_dw.Name = "lbl_SendingHS_USI3_dw"
        Me.lbl_SendingHS_USI3_dw.Size = New System.Drawing.Size(158, 13)
        Me.lbl_SendingHS_USI3_dw.TabIndex = 318
        Me.lbl_SendingHS_USI3_dw.Text = "Highspeed Outputmux Lowword"
        '
        'lbl_SendingHS_USI3_up
        '
        Me.lbl_SendingHS_USI3_up.AutoSize = True
        Me.lbl_SendingHS_USI3_up.Location = New System.Drawing.Point(849, 239)
        Me.lbl_SendingHS_USI3_up.Name = "lbl_SendingHS_USI3_up"
        Me.lbl_SendingHS_USI3_up.Size = New System.Drawing.Size(160, 13)
        Me.lbl_SendingHS_USI3_up.TabIndex = 317
        Me.lbl_SendingHS_USI3_up.Text = "Highspeed Outputmux Highword"
        '
        'lbl_SendingHS_USI1_dw
        '
        Me.lbl_SendingHS_USI1_dw.AutoSize = True
        Me.lbl_SendingHS_USI1_dw.Location = New System.Drawing.Point(849, 198)
        Me.lbl_SendingHS_USI1_dw.Name = "lbl_SendingHS_USI1_dw"
        Me.lbl_SendingHS_USI1_dw.Size = New System.Drawing.Size(158, 13)
        Me.lbl_SendingHS_USI1_dw.TabIndex = 315
        Me.lbl_SendingHS_USI1_dw.Text = "Highspeed Outputmux Lowword"
        '
        'lbl_SendingHS_USI1_up
        '
        Me.lbl_SendingHS_USI1_up.AutoSize = True
        Me.lbl_SendingHS_USI1_up.Location = New System.Drawing.Point(849, 155)
        Me.lbl_SendingHS_USI1_up.Name = "lbl_SendingHS_USI1_up"
        Me.lbl_SendingHS_USI1_up.Size = New System.Drawing.Size(160, 13)
        Me.lbl_SendingHS_USI1_up.TabIndex = 309
        Me.lbl_SendingHS_USI1_up.Text = "Highspeed Outputmux Highword"
        '
        'lbl_IncomingHS_B
        '
        Me.lbl_IncomingHS_B.AutoSize = True
        Me.lbl_IncomingHS_B.Location = New System.Drawing.Point(195, 296)
        Me.lbl_IncomingHS_B.Name = "lbl_IncomingHS_B"
        Me.lbl_IncomingHS_B.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_B.TabIndex = 312
        Me.lbl_IncomingHS_B.Text = "Highspeed Input B"
        '
        'lbl_IncomingHS_A
        '
        Me.lbl_IncomingHS_A.AutoSize = True
        Me.lbl_IncomingHS_A.Location = New System.Drawing.Point(195, 255)
        Me.lbl_IncomingHS_A.Name = "lbl_IncomingHS_A"
        Me.lbl_IncomingHS_A.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_A.TabIndex = 310
        Me.lbl_IncomingHS_A.Text = "Highspeed Input A"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(807, 180)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 378
        Me.Label98.Text = "Label60"
        '
        'TabModuleConfiguration
        '
        Me.TabModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC4)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC1)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC2)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC3)
        Me.TabModuleConfiguration.Controls.Add(Me.btn_WriteDACConfiguartion)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DAC_Conf)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DAC_Gain)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DACOffset)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_2)
        Me.TabModuleConfiguration.Controls.Add(Me.Label180)
        Me.TabModuleConfiguration.Controls.Add(Me.Label181)
        Me.TabModuleConfiguration.Controls.Add(Me.Label182)
        Me.TabModuleConfiguration.Controls.Add(Me.Label183)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_2)
        Me.TabModuleConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabModuleConfiguration.Name = "TabModuleConfiguration"
        Me.TabModuleConfiguration.Size = New System.Drawing.Size(1252, 601)
        Me.TabModuleConfiguration.TabIndex = 4
        Me.TabModuleConfiguration.Text = "Module Configuration"
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(28, 107)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 311
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(28, 83)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 310
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(28, 59)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 309
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(28, 130)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 312
        '
        'btn_WriteDACConfiguartion
        '
        Me.btn_WriteDACConfiguartion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteDACConfiguartion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteDACConfiguartion.Location = New System.Drawing.Point(28, 171)
        Me.btn_WriteDACConfiguartion.Name = "btn_WriteDACConfiguartion"
        Me.btn_WriteDACConfiguartion.Size = New System.Drawing.Size(190, 41)
        Me.btn_WriteDACConfiguartion.TabIndex = 314
        Me.btn_WriteDACConfiguartion.Text = "Write DAC configuration into module RAM"
        Me.btn_WriteDACConfiguartion.UseVisualStyleBackColor = True
        '
        'lbl_DAC_Conf
        '
        Me.lbl_DAC_Conf.AutoSize = True
        Me.lbl_DAC_Conf.Location = New System.Drawing.Point(25, 33)
        Me.lbl_DAC_Conf.Name = "lbl_DAC_Conf"
        Me.lbl_DAC_Conf.Size = New System.Drawing.Size(94, 13)
        Me.lbl_DAC_Conf.TabIndex = 313
        Me.lbl_DAC_Conf.Text = "DAC Configuration"
        '
        'lbl_DAC_Gain
        '
        Me.lbl_DAC_Gain.Location = New System.Drawing.Point(284, 48)
        Me.lbl_DAC_Gain.Name = "lbl_DAC_Gain"
        Me.lbl_DAC_Gain.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DAC_Gain.TabIndex = 305
        Me.lbl_DAC_Gain.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(226, 48)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 307
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(284, 136)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 304
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(284, 112)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 303
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(284, 64)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 301
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(284, 88)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 302
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(342, 91)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(14, 13)
        Me.Label180.TabIndex = 300
        Me.Label180.Text = "V"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(342, 116)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(14, 13)
        Me.Label181.TabIndex = 299
        Me.Label181.Text = "V"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(342, 141)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(14, 13)
        Me.Label182.TabIndex = 298
        Me.Label182.Text = "V"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(342, 67)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(14, 13)
        Me.Label183.TabIndex = 297
        Me.Label183.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(226, 136)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 296
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(226, 112)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 295
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(226, 64)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 293
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(226, 88)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 294
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frm_SR_InjSeptaPortA_7_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 638)
        Me.Controls.Add(Me.TabControl)
        Me.Name = "frm_SR_InjSeptaPortA_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "SR_InjSepta Module"
        Me.TabControl.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.pbx_CardLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabInterlockConfiguration.PerformLayout()
        Me.TabControllerConfiguration.ResumeLayout(False)
        Me.TabControllerConfiguration.PerformLayout()
        Me.TabHighspeedConfiguartion.ResumeLayout(False)
        Me.TabHighspeedConfiguartion.PerformLayout()
        Me.TabModuleConfiguration.ResumeLayout(False)
        Me.TabModuleConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
