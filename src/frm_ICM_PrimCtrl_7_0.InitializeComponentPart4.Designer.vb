Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ICM_PrimCtrl_7_0))
        Me.lbl_Adder1Summand2_1.Name = "lbl_Adder1Summand2_1"
        Me.lbl_Adder1Summand2_1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_Adder1Summand2_1.TabIndex = 463
        Me.lbl_Adder1Summand2_1.Text = "Label32"
        '
        'lbl_Adder2Summand2_2
        '
        Me.lbl_Adder2Summand2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2Summand2_2.Enabled = False
        Me.lbl_Adder2Summand2_2.Location = New System.Drawing.Point(736, 396)
        Me.lbl_Adder2Summand2_2.Name = "lbl_Adder2Summand2_2"
        Me.lbl_Adder2Summand2_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder2Summand2_2.TabIndex = 462
        Me.lbl_Adder2Summand2_2.Text = "Label33"
        '
        'lbl_Adder1Summand2_2
        '
        Me.lbl_Adder1Summand2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1Summand2_2.Enabled = False
        Me.lbl_Adder1Summand2_2.Location = New System.Drawing.Point(735, 100)
        Me.lbl_Adder1Summand2_2.Name = "lbl_Adder1Summand2_2"
        Me.lbl_Adder1Summand2_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder1Summand2_2.TabIndex = 462
        Me.lbl_Adder1Summand2_2.Text = "Label33"
        '
        'lbl_ADCSelectActualValueC3_2
        '
        Me.lbl_ADCSelectActualValueC3_2.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC3_2.Enabled = False
        Me.lbl_ADCSelectActualValueC3_2.Location = New System.Drawing.Point(250, 346)
        Me.lbl_ADCSelectActualValueC3_2.Name = "lbl_ADCSelectActualValueC3_2"
        Me.lbl_ADCSelectActualValueC3_2.Size = New System.Drawing.Size(2, 20)
        Me.lbl_ADCSelectActualValueC3_2.TabIndex = 461
        Me.lbl_ADCSelectActualValueC3_2.Text = "Label12"
        '
        'lbl_ADCSelectActualValueC3_1
        '
        Me.lbl_ADCSelectActualValueC3_1.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC3_1.Enabled = False
        Me.lbl_ADCSelectActualValueC3_1.Location = New System.Drawing.Point(240, 346)
        Me.lbl_ADCSelectActualValueC3_1.Name = "lbl_ADCSelectActualValueC3_1"
        Me.lbl_ADCSelectActualValueC3_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_ADCSelectActualValueC3_1.TabIndex = 460
        Me.lbl_ADCSelectActualValueC3_1.Text = "Label16"
        '
        'lbl_ADCSelectActualValueC2_2
        '
        Me.lbl_ADCSelectActualValueC2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC2_2.Enabled = False
        Me.lbl_ADCSelectActualValueC2_2.Location = New System.Drawing.Point(250, 198)
        Me.lbl_ADCSelectActualValueC2_2.Name = "lbl_ADCSelectActualValueC2_2"
        Me.lbl_ADCSelectActualValueC2_2.Size = New System.Drawing.Size(2, 20)
        Me.lbl_ADCSelectActualValueC2_2.TabIndex = 459
        Me.lbl_ADCSelectActualValueC2_2.Text = "Label12"
        '
        'lbl_ADCSelectActualValueC2_1
        '
        Me.lbl_ADCSelectActualValueC2_1.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC2_1.Enabled = False
        Me.lbl_ADCSelectActualValueC2_1.Location = New System.Drawing.Point(240, 198)
        Me.lbl_ADCSelectActualValueC2_1.Name = "lbl_ADCSelectActualValueC2_1"
        Me.lbl_ADCSelectActualValueC2_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_ADCSelectActualValueC2_1.TabIndex = 458
        Me.lbl_ADCSelectActualValueC2_1.Text = "Label16"
        '
        'lbl_ADCSelectActualValueC1_2
        '
        Me.lbl_ADCSelectActualValueC1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC1_2.Enabled = False
        Me.lbl_ADCSelectActualValueC1_2.Location = New System.Drawing.Point(250, 51)
        Me.lbl_ADCSelectActualValueC1_2.Name = "lbl_ADCSelectActualValueC1_2"
        Me.lbl_ADCSelectActualValueC1_2.Size = New System.Drawing.Size(2, 20)
        Me.lbl_ADCSelectActualValueC1_2.TabIndex = 457
        Me.lbl_ADCSelectActualValueC1_2.Text = "Label12"
        '
        'lbl_ADCSelectActualValueC1_1
        '
        Me.lbl_ADCSelectActualValueC1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_ADCSelectActualValueC1_1.Enabled = False
        Me.lbl_ADCSelectActualValueC1_1.Location = New System.Drawing.Point(240, 51)
        Me.lbl_ADCSelectActualValueC1_1.Name = "lbl_ADCSelectActualValueC1_1"
        Me.lbl_ADCSelectActualValueC1_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_ADCSelectActualValueC1_1.TabIndex = 456
        Me.lbl_ADCSelectActualValueC1_1.Text = "Label16"
        '
        'lbl_InputC3
        '
        Me.lbl_InputC3.BackColor = System.Drawing.Color.Black
        Me.lbl_InputC3.Enabled = False
        Me.lbl_InputC3.Location = New System.Drawing.Point(335, 373)
        Me.lbl_InputC3.Name = "lbl_InputC3"
        Me.lbl_InputC3.Size = New System.Drawing.Size(46, 2)
        Me.lbl_InputC3.TabIndex = 435
        Me.lbl_InputC3.Text = "Label63"
        '
        'lbl_DeltaC3
        '
        Me.lbl_DeltaC3.Image = CType(resources.GetObject("lbl_DeltaC3.Image"), System.Drawing.Image)
        Me.lbl_DeltaC3.Location = New System.Drawing.Point(295, 361)
        Me.lbl_DeltaC3.Name = "lbl_DeltaC3"
        Me.lbl_DeltaC3.Size = New System.Drawing.Size(41, 25)
        Me.lbl_DeltaC3.TabIndex = 455
        '
        'lbl_DeltaC2
        '
        Me.lbl_DeltaC2.Image = CType(resources.GetObject("lbl_DeltaC2.Image"), System.Drawing.Image)
        Me.lbl_DeltaC2.Location = New System.Drawing.Point(295, 215)
        Me.lbl_DeltaC2.Name = "lbl_DeltaC2"
        Me.lbl_DeltaC2.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DeltaC2.TabIndex = 454
        '
        'lbl_DeltaC1
        '
        Me.lbl_DeltaC1.Image = CType(resources.GetObject("lbl_DeltaC1.Image"), System.Drawing.Image)
        Me.lbl_DeltaC1.Location = New System.Drawing.Point(295, 67)
        Me.lbl_DeltaC1.Name = "lbl_DeltaC1"
        Me.lbl_DeltaC1.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DeltaC1.TabIndex = 453
        '
        'lbl_ToFSP069_71_48_2
        '
        Me.lbl_ToFSP069_71_48_2.AutoSize = True
        Me.lbl_ToFSP069_71_48_2.Location = New System.Drawing.Point(256, 428)
        Me.lbl_ToFSP069_71_48_2.Name = "lbl_ToFSP069_71_48_2"
        Me.lbl_ToFSP069_71_48_2.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ToFSP069_71_48_2.TabIndex = 451
        Me.lbl_ToFSP069_71_48_2.Text = "to FSP069[71..48]"
        '
        'lbl_ToFSP089_71_48_2
        '
        Me.lbl_ToFSP089_71_48_2.AutoSize = True
        Me.lbl_ToFSP089_71_48_2.Location = New System.Drawing.Point(256, 281)
        Me.lbl_ToFSP089_71_48_2.Name = "lbl_ToFSP089_71_48_2"
        Me.lbl_ToFSP089_71_48_2.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ToFSP089_71_48_2.TabIndex = 452
        Me.lbl_ToFSP089_71_48_2.Text = "to FSP089[71..48]"
        '
        'lbl_DiffC3
        '
        Me.lbl_DiffC3.BackColor = System.Drawing.Color.Black
        Me.lbl_DiffC3.Enabled = False
        Me.lbl_DiffC3.Location = New System.Drawing.Point(315, 385)
        Me.lbl_DiffC3.Name = "lbl_DiffC3"
        Me.lbl_DiffC3.Size = New System.Drawing.Size(2, 15)
        Me.lbl_DiffC3.TabIndex = 445
        Me.lbl_DiffC3.Text = "Label51"
        '
        'lbl_DiffC2
        '
        Me.lbl_DiffC2.BackColor = System.Drawing.Color.Black
        Me.lbl_DiffC2.Enabled = False
        Me.lbl_DiffC2.Location = New System.Drawing.Point(315, 238)
        Me.lbl_DiffC2.Name = "lbl_DiffC2"
        Me.lbl_DiffC2.Size = New System.Drawing.Size(2, 15)
        Me.lbl_DiffC2.TabIndex = 446
        Me.lbl_DiffC2.Text = "Label51"
        '
        'lbl_CurValC3
        '
        Me.lbl_CurValC3.BackColor = System.Drawing.Color.Black
        Me.lbl_CurValC3.Enabled = False
        Me.lbl_CurValC3.Location = New System.Drawing.Point(284, 373)
        Me.lbl_CurValC3.Name = "lbl_CurValC3"
        Me.lbl_CurValC3.Size = New System.Drawing.Size(12, 2)
        Me.lbl_CurValC3.TabIndex = 439
        Me.lbl_CurValC3.Text = "Label13"
        '
        'lbl_CurValC2
        '
        Me.lbl_CurValC2.BackColor = System.Drawing.Color.Black
        Me.lbl_CurValC2.Enabled = False
        Me.lbl_CurValC2.Location = New System.Drawing.Point(284, 226)
        Me.lbl_CurValC2.Name = "lbl_CurValC2"
        Me.lbl_CurValC2.Size = New System.Drawing.Size(12, 2)
        Me.lbl_CurValC2.TabIndex = 437
        Me.lbl_CurValC2.Text = "Label13"
        '
        'lbl_SetValC3_2
        '
        Me.lbl_SetValC3_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC3_2.Enabled = False
        Me.lbl_SetValC3_2.Location = New System.Drawing.Point(315, 314)
        Me.lbl_SetValC3_2.Name = "lbl_SetValC3_2"
        Me.lbl_SetValC3_2.Size = New System.Drawing.Size(2, 48)
        Me.lbl_SetValC3_2.TabIndex = 440
        Me.lbl_SetValC3_2.Text = "Label12"
        '
        'lbl_SetValC3_1
        '
        Me.lbl_SetValC3_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC3_1.Enabled = False
        Me.lbl_SetValC3_1.Location = New System.Drawing.Point(224, 314)
        Me.lbl_SetValC3_1.Name = "lbl_SetValC3_1"
        Me.lbl_SetValC3_1.Size = New System.Drawing.Size(92, 2)
        Me.lbl_SetValC3_1.TabIndex = 428
        Me.lbl_SetValC3_1.Text = "Label16"
        '
        'lbl_InputC2
        '
        Me.lbl_InputC2.BackColor = System.Drawing.Color.Black
        Me.lbl_InputC2.Enabled = False
        Me.lbl_InputC2.Location = New System.Drawing.Point(335, 226)
        Me.lbl_InputC2.Name = "lbl_InputC2"
        Me.lbl_InputC2.Size = New System.Drawing.Size(46, 2)
        Me.lbl_InputC2.TabIndex = 432
        Me.lbl_InputC2.Text = "Label63"
        '
        'lbl_SetValC2_2
        '
        Me.lbl_SetValC2_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC2_2.Enabled = False
        Me.lbl_SetValC2_2.Location = New System.Drawing.Point(315, 167)
        Me.lbl_SetValC2_2.Name = "lbl_SetValC2_2"
        Me.lbl_SetValC2_2.Size = New System.Drawing.Size(2, 48)
        Me.lbl_SetValC2_2.TabIndex = 442
        Me.lbl_SetValC2_2.Text = "Label12"
        '
        'lbl_SetValC2_1
        '
        Me.lbl_SetValC2_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC2_1.Enabled = False
        Me.lbl_SetValC2_1.Location = New System.Drawing.Point(224, 167)
        Me.lbl_SetValC2_1.Name = "lbl_SetValC2_1"
        Me.lbl_SetValC2_1.Size = New System.Drawing.Size(92, 2)
        Me.lbl_SetValC2_1.TabIndex = 429
        Me.lbl_SetValC2_1.Text = "Label16"
        '
        'lbl_ToFSP079_71_48_2
        '
        Me.lbl_ToFSP079_71_48_2.AutoSize = True
        Me.lbl_ToFSP079_71_48_2.Location = New System.Drawing.Point(256, 134)
        Me.lbl_ToFSP079_71_48_2.Name = "lbl_ToFSP079_71_48_2"
        Me.lbl_ToFSP079_71_48_2.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ToFSP079_71_48_2.TabIndex = 450
        Me.lbl_ToFSP079_71_48_2.Text = "to FSP079[71..48]"
        '
        'lbl_DiffC1
        '
        Me.lbl_DiffC1.BackColor = System.Drawing.Color.Black
        Me.lbl_DiffC1.Enabled = False
        Me.lbl_DiffC1.Location = New System.Drawing.Point(315, 91)
        Me.lbl_DiffC1.Name = "lbl_DiffC1"
        Me.lbl_DiffC1.Size = New System.Drawing.Size(2, 15)
        Me.lbl_DiffC1.TabIndex = 444
        Me.lbl_DiffC1.Text = "Label51"
        '
        'lbl_InputC1
        '
        Me.lbl_InputC1.BackColor = System.Drawing.Color.Black
        Me.lbl_InputC1.Enabled = False
        Me.lbl_InputC1.Location = New System.Drawing.Point(335, 79)
        Me.lbl_InputC1.Name = "lbl_InputC1"
        Me.lbl_InputC1.Size = New System.Drawing.Size(46, 2)
        Me.lbl_InputC1.TabIndex = 434
        Me.lbl_InputC1.Text = "Label63"
        '
        'lbl_SetValC1_2
        '
        Me.lbl_SetValC1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC1_2.Enabled = False
        Me.lbl_SetValC1_2.Location = New System.Drawing.Point(315, 20)
        Me.lbl_SetValC1_2.Name = "lbl_SetValC1_2"
        Me.lbl_SetValC1_2.Size = New System.Drawing.Size(2, 48)
        Me.lbl_SetValC1_2.TabIndex = 441
        Me.lbl_SetValC1_2.Text = "Label12"
        '
        'lbl_CurValC1
        '
        Me.lbl_CurValC1.BackColor = System.Drawing.Color.Black
        Me.lbl_CurValC1.Enabled = False
        Me.lbl_CurValC1.Location = New System.Drawing.Point(284, 79)
        Me.lbl_CurValC1.Name = "lbl_CurValC1"
        Me.lbl_CurValC1.Size = New System.Drawing.Size(12, 2)
        Me.lbl_CurValC1.TabIndex = 438
        Me.lbl_CurValC1.Text = "Label13"
        '
        'lbl_SetValC1_1
        '
        Me.lbl_SetValC1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SetValC1_1.Enabled = False
        Me.lbl_SetValC1_1.Location = New System.Drawing.Point(224, 20)
        Me.lbl_SetValC1_1.Name = "lbl_SetValC1_1"
        Me.lbl_SetValC1_1.Size = New System.Drawing.Size(92, 2)
        Me.lbl_SetValC1_1.TabIndex = 427
        Me.lbl_SetValC1_1.Text = "Label16"
        '
        'lbl_GreekSumSignAdder2
        '
        Me.lbl_GreekSumSignAdder2.Image = My.Resources.Resources.GreekSumSign_30x25
        Me.lbl_GreekSumSignAdder2.Location = New System.Drawing.Point(722, 372)
        Me.lbl_GreekSumSignAdder2.Name = "lbl_GreekSumSignAdder2"
        Me.lbl_GreekSumSignAdder2.Size = New System.Drawing.Size(30, 25)
        Me.lbl_GreekSumSignAdder2.TabIndex = 416
        '
        'lbl_GreekSumSignAdder1
        '
        Me.lbl_GreekSumSignAdder1.Image = My.Resources.Resources.GreekSumSign_30x25
        Me.lbl_GreekSumSignAdder1.Location = New System.Drawing.Point(721, 75)
        Me.lbl_GreekSumSignAdder1.Name = "lbl_GreekSumSignAdder1"
        Me.lbl_GreekSumSignAdder1.Size = New System.Drawing.Size(30, 25)
        Me.lbl_GreekSumSignAdder1.TabIndex = 416
        '
        'lbl_PWMOutDesc
        '
        Me.lbl_PWMOutDesc.AutoSize = True
        Me.lbl_PWMOutDesc.Location = New System.Drawing.Point(898, 215)
        Me.lbl_PWMOutDesc.Name = "lbl_PWMOutDesc"
        Me.lbl_PWMOutDesc.Size = New System.Drawing.Size(54, 13)
        Me.lbl_PWMOutDesc.TabIndex = 410
        Me.lbl_PWMOutDesc.Text = "PWM Out"
        '
        'lbl_Adder2Desc
        '
        Me.lbl_Adder2Desc.AutoSize = True
        Me.lbl_Adder2Desc.Location = New System.Drawing.Point(743, 356)
        Me.lbl_Adder2Desc.Name = "lbl_Adder2Desc"
        Me.lbl_Adder2Desc.Size = New System.Drawing.Size(44, 13)
        Me.lbl_Adder2Desc.TabIndex = 410
        Me.lbl_Adder2Desc.Text = "Adder 2"
        '
        'lbl_Adder1Desc
        '
        Me.lbl_Adder1Desc.AutoSize = True
        Me.lbl_Adder1Desc.Location = New System.Drawing.Point(743, 58)
        Me.lbl_Adder1Desc.Name = "lbl_Adder1Desc"
        Me.lbl_Adder1Desc.Size = New System.Drawing.Size(44, 13)
        Me.lbl_Adder1Desc.TabIndex = 410
        Me.lbl_Adder1Desc.Text = "Adder 1"
        '
        'lbl_OptExtD14_OptSigSel
        '
        Me.lbl_OptExtD14_OptSigSel.AutoSize = True
        Me.lbl_OptExtD14_OptSigSel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_OptExtD14_OptSigSel.Location = New System.Drawing.Point(553, 573)
        Me.lbl_OptExtD14_OptSigSel.Name = "lbl_OptExtD14_OptSigSel"
        Me.lbl_OptExtD14_OptSigSel.Size = New System.Drawing.Size(167, 13)
        Me.lbl_OptExtD14_OptSigSel.TabIndex = 409
        Me.lbl_OptExtD14_OptSigSel.Text = "Opt Ext D14 Optic Signal Selector"
        '
        'lbl_ICM_D63_OptSigSel
        '
        Me.lbl_ICM_D63_OptSigSel.AutoSize = True
        Me.lbl_ICM_D63_OptSigSel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_ICM_D63_OptSigSel.Location = New System.Drawing.Point(569, 551)
        Me.lbl_ICM_D63_OptSigSel.Name = "lbl_ICM_D63_OptSigSel"
        Me.lbl_ICM_D63_OptSigSel.Size = New System.Drawing.Size(151, 13)
        Me.lbl_ICM_D63_OptSigSel.TabIndex = 1
        Me.lbl_ICM_D63_OptSigSel.Text = "ICM D63 Optic Signal Selector"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(200, 483)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(120, 44)
        Me.chk_ControllerLiveView.TabIndex = 394
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'lvl_SetValue_B_V
        '
        Me.lvl_SetValue_B_V.AutoSize = True
        Me.lvl_SetValue_B_V.Location = New System.Drawing.Point(404, 577)
        Me.lvl_SetValue_B_V.Name = "lvl_SetValue_B_V"
        Me.lvl_SetValue_B_V.Size = New System.Drawing.Size(14, 13)
        Me.lvl_SetValue_B_V.TabIndex = 270
        Me.lvl_SetValue_B_V.Text = "V"
        '
        'lbl_SetValue_A_V
        '
        Me.lbl_SetValue_A_V.AutoSize = True
        Me.lbl_SetValue_A_V.Location = New System.Drawing.Point(404, 553)
        Me.lbl_SetValue_A_V.Name = "lbl_SetValue_A_V"
        Me.lbl_SetValue_A_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValue_A_V.TabIndex = 269
        Me.lbl_SetValue_A_V.Text = "V"
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(23, 600)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(130, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 268
        Me.lbl_BlockingTimeForReclosing.Text = "Blocking time for reclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(23, 576)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(189, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 268
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "Blocking time before controller enables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(23, 552)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(178, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 268
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "Charging time for the capacitor bank"
        '
        'lbl_BlockingTimeForReclosingSec
        '
        Me.lbl_BlockingTimeForReclosingSec.AutoSize = True
        Me.lbl_BlockingTimeForReclosingSec.Location = New System.Drawing.Point(285, 600)
        Me.lbl_BlockingTimeForReclosingSec.Name = "lbl_BlockingTimeForReclosingSec"
        Me.lbl_BlockingTimeForReclosingSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeForReclosingSec.TabIndex = 268
        Me.lbl_BlockingTimeForReclosingSec.Text = "sec."
        '
        'lbl_BlockingTimeBeforeControllerEnablesSec
        '
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Location = New System.Drawing.Point(285, 576)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Name = "lbl_BlockingTimeBeforeControllerEnablesSec"
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.TabIndex = 268
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Text = "sec."
        '
        'lcl_ChargingTimeForTheCapacitorBankSec
        '
        Me.lcl_ChargingTimeForTheCapacitorBankSec.AutoSize = True
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Location = New System.Drawing.Point(285, 552)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Name = "lcl_ChargingTimeForTheCapacitorBankSec"
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Size = New System.Drawing.Size(27, 13)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.TabIndex = 268
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Text = "sec."
        '
        'btn_SendSetValueB
        '
        Me.btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(424, 572)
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
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(424, 548)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(89, 20)
        Me.btn_SendSetValueA.TabIndex = 263
        Me.btn_SendSetValueA.Text = "Send Value A"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(339, 549)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueA.TabIndex = 262
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(339, 573)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueB.TabIndex = 264
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(217, 597)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 257
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(217, 573)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 256
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_PWMOut
        '
        Me.lbl_PWMOut.BackColor = System.Drawing.Color.Black
        Me.lbl_PWMOut.Enabled = False
        Me.lbl_PWMOut.Location = New System.Drawing.Point(872, 219)
        Me.lbl_PWMOut.Name = "lbl_PWMOut"
        Me.lbl_PWMOut.Size = New System.Drawing.Size(20, 2)
        Me.lbl_PWMOut.TabIndex = 186
        Me.lbl_PWMOut.Text = "Label38"
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(217, 549)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 254
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Adder2SumOut
        '
        Me.lbl_Adder2SumOut.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2SumOut.Enabled = False
        Me.lbl_Adder2SumOut.Location = New System.Drawing.Point(751, 384)
        Me.lbl_Adder2SumOut.Name = "lbl_Adder2SumOut"
        Me.lbl_Adder2SumOut.Size = New System.Drawing.Size(15, 2)
        Me.lbl_Adder2SumOut.TabIndex = 186
        Me.lbl_Adder2SumOut.Text = "Label38"
        '
        'btn_WriteControllerConfigurationIntoModuleRAM
        '
        Me.btn_WriteControllerConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Location = New System.Drawing.Point(20, 483)
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Name = "btn_WriteControllerConfigurationIntoModuleRAM"
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Size = New System.Drawing.Size(170, 44)
        Me.btn_WriteControllerConfigurationIntoModuleRAM.TabIndex = 249
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Text = "Write Controller Configuration into module RAM"
        Me.btn_WriteControllerConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_Adder1SumOut
        '
        Me.lbl_Adder1SumOut.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1SumOut.Enabled = False
        Me.lbl_Adder1SumOut.Location = New System.Drawing.Point(750, 88)
        Me.lbl_Adder1SumOut.Name = "lbl_Adder1SumOut"
        Me.lbl_Adder1SumOut.Size = New System.Drawing.Size(15, 2)
        Me.lbl_Adder1SumOut.TabIndex = 186
        Me.lbl_Adder1SumOut.Text = "Label38"
        '
        'lbl_Adder2Summand1_1
        '
        Me.lbl_Adder2Summand1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2Summand1_1.Enabled = False
        Me.lbl_Adder2Summand1_1.Location = New System.Drawing.Point(717, 356)
        Me.lbl_Adder2Summand1_1.Name = "lbl_Adder2Summand1_1"
        Me.lbl_Adder2Summand1_1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_Adder2Summand1_1.TabIndex = 181
        Me.lbl_Adder2Summand1_1.Text = "Label32"
        '
        'lbl_Adder1Summand1_1
        '
        Me.lbl_Adder1Summand1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1Summand1_1.Enabled = False
        Me.lbl_Adder1Summand1_1.Location = New System.Drawing.Point(717, 59)
        Me.lbl_Adder1Summand1_1.Name = "lbl_Adder1Summand1_1"
        Me.lbl_Adder1Summand1_1.Size = New System.Drawing.Size(20, 2)
        Me.lbl_Adder1Summand1_1.TabIndex = 181
        Me.lbl_Adder1Summand1_1.Text = "Label32"
        '
        'lbl_Adder2Summand1_2
        '
        Me.lbl_Adder2Summand1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder2Summand1_2.Enabled = False
        Me.lbl_Adder2Summand1_2.Location = New System.Drawing.Point(736, 357)
        Me.lbl_Adder2Summand1_2.Name = "lbl_Adder2Summand1_2"
        Me.lbl_Adder2Summand1_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder2Summand1_2.TabIndex = 180
        Me.lbl_Adder2Summand1_2.Text = "Label33"
        '
        'lbl_Adder1Summand1_2
        '
        Me.lbl_Adder1Summand1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_Adder1Summand1_2.Enabled = False
        Me.lbl_Adder1Summand1_2.Location = New System.Drawing.Point(735, 61)
        Me.lbl_Adder1Summand1_2.Name = "lbl_Adder1Summand1_2"
        Me.lbl_Adder1Summand1_2.Size = New System.Drawing.Size(2, 14)
        Me.lbl_Adder1Summand1_2.TabIndex = 180
        Me.lbl_Adder1Summand1_2.Text = "Label33"
        '
        'lbl_lUdCorrection_0_ActualValue_1
        '
        Me.lbl_lUdCorrection_0_ActualValue_1.BackColor = System.Drawing.Color.Black
        Me.lbl_lUdCorrection_0_ActualValue_1.Enabled = False
        Me.lbl_lUdCorrection_0_ActualValue_1.Location = New System.Drawing.Point(893, 125)
        Me.lbl_lUdCorrection_0_ActualValue_1.Name = "lbl_lUdCorrection_0_ActualValue_1"
        Me.lbl_lUdCorrection_0_ActualValue_1.Size = New System.Drawing.Size(37, 2)
        Me.lbl_lUdCorrection_0_ActualValue_1.TabIndex = 281
        Me.lbl_lUdCorrection_0_ActualValue_1.Text = "Label50"
        '
        'lbl_lUdCorrection_0_ActualValue_2
        '
        Me.lbl_lUdCorrection_0_ActualValue_2.BackColor = System.Drawing.Color.Black
        Me.lbl_lUdCorrection_0_ActualValue_2.Enabled = False
        Me.lbl_lUdCorrection_0_ActualValue_2.Location = New System.Drawing.Point(951, 101)
        Me.lbl_lUdCorrection_0_ActualValue_2.Name = "lbl_lUdCorrection_0_ActualValue_2"
        Me.lbl_lUdCorrection_0_ActualValue_2.Size = New System.Drawing.Size(2, 26)
        Me.lbl_lUdCorrection_0_ActualValue_2.TabIndex = 157
        Me.lbl_lUdCorrection_0_ActualValue_2.Text = "Label53"
        '
        'lbl_UdCorrection_0_InValue
        '
        Me.lbl_UdCorrection_0_InValue.BackColor = System.Drawing.Color.Black
        Me.lbl_UdCorrection_0_InValue.Enabled = False
        Me.lbl_UdCorrection_0_InValue.Location = New System.Drawing.Point(914, 89)
        Me.lbl_UdCorrection_0_InValue.Name = "lbl_UdCorrection_0_InValue"
        Me.lbl_UdCorrection_0_InValue.Size = New System.Drawing.Size(10, 2)
        Me.lbl_UdCorrection_0_InValue.TabIndex = 403
        Me.lbl_UdCorrection_0_InValue.Text = "Label79"
        '
        'lbl_TimeSettingsHeadline
        '
        Me.lbl_TimeSettingsHeadline.AutoSize = True
        Me.lbl_TimeSettingsHeadline.Location = New System.Drawing.Point(23, 530)
        Me.lbl_TimeSettingsHeadline.Name = "lbl_TimeSettingsHeadline"
        Me.lbl_TimeSettingsHeadline.Size = New System.Drawing.Size(69, 13)
        Me.lbl_TimeSettingsHeadline.TabIndex = 670
        Me.lbl_TimeSettingsHeadline.Text = "Time settings"
        '
        'lbl_TimeSettingsRect
        '
        Me.lbl_TimeSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TimeSettingsRect.Location = New System.Drawing.Point(20, 536)
        Me.lbl_TimeSettingsRect.Name = "lbl_TimeSettingsRect"
        Me.lbl_TimeSettingsRect.Size = New System.Drawing.Size(300, 107)
        Me.lbl_TimeSettingsRect.TabIndex = 669
        '
        'lbl_SetValueSettingsHeadline
        '
        Me.lbl_SetValueSettingsHeadline.AutoSize = True
        Me.lbl_SetValueSettingsHeadline.Location = New System.Drawing.Point(336, 530)
        Me.lbl_SetValueSettingsHeadline.Name = "lbl_SetValueSettingsHeadline"
        Me.lbl_SetValueSettingsHeadline.Size = New System.Drawing.Size(91, 13)
        Me.lbl_SetValueSettingsHeadline.TabIndex = 671
        Me.lbl_SetValueSettingsHeadline.Text = "Set value settings"
        '
        'lbl_SetValueSettingsRect
        '
        Me.lbl_SetValueSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetValueSettingsRect.Location = New System.Drawing.Point(333, 536)
        Me.lbl_SetValueSettingsRect.Name = "lbl_SetValueSettingsRect"
        Me.lbl_SetValueSettingsRect.Size = New System.Drawing.Size(200, 88)
        Me.lbl_SetValueSettingsRect.TabIndex = 672
        '
        'lbl_Misc
        '
        Me.lbl_Misc.AutoSize = True
        Me.lbl_Misc.Location = New System.Drawing.Point(549, 530)
        Me.lbl_Misc.Name = "lbl_Misc"
        Me.lbl_Misc.Size = New System.Drawing.Size(74, 13)
        Me.lbl_Misc.TabIndex = 673
        Me.lbl_Misc.Text = "Miscellaneous"
        '
        'lbl_ControllerConfiguration_Misc
        '
        Me.lbl_ControllerConfiguration_Misc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_Misc.Location = New System.Drawing.Point(546, 536)
        Me.lbl_ControllerConfiguration_Misc.Name = "lbl_ControllerConfiguration_Misc"
        Me.lbl_ControllerConfiguration_Misc.Size = New System.Drawing.Size(544, 87)
        Me.lbl_ControllerConfiguration_Misc.TabIndex = 674
        '
        'dmc_DifferenceMultiplierControl3
        '
        Me.dmc_DifferenceMultiplierControl3.Location = New System.Drawing.Point(256, 400)
        Me.dmc_DifferenceMultiplierControl3.Name = "dmc_DifferenceMultiplierControl3"
        Me.dmc_DifferenceMultiplierControl3.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl3.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl3.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl3.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl3.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl3.TabIndex = 448
        '
        'dmc_DifferenceMultiplierControl1
        '
        Me.dmc_DifferenceMultiplierControl1.Location = New System.Drawing.Point(256, 106)
        Me.dmc_DifferenceMultiplierControl1.Name = "dmc_DifferenceMultiplierControl1"
        Me.dmc_DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl1.TabIndex = 449
        '
        'dmc_DifferenceMultiplierControl2
        '
        Me.dmc_DifferenceMultiplierControl2.Location = New System.Drawing.Point(256, 253)
        Me.dmc_DifferenceMultiplierControl2.Name = "dmc_DifferenceMultiplierControl2"
        Me.dmc_DifferenceMultiplierControl2.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl2.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl2.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl2.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl2.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl2.TabIndex = 447
        '
        'picc_PIController1
        '
        Me.picc_PIController1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController1.Location = New System.Drawing.Point(381, 9)
        Me.picc_PIController1.Name = "picc_PIController1"
        Me.picc_PIController1.pbIPartDisableComparatorActive = True
        Me.picc_PIController1.pbP2PartComparatorActive = True
        Me.picc_PIController1.pbStaticValueOutActive = True
        Me.picc_PIController1.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController1.pbUserChangedControlSettings = False
        Me.picc_PIController1.pdMaxVoltValue = 11.0R
        Me.picc_PIController1.pdMinVoltValue = -11.0R
        Me.picc_PIController1.pdUoMaxValue = 10.0R
        Me.picc_PIController1.pdUoMinValue = -10.0R
        Me.picc_PIController1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController1.psControlName = "PI Controller 1 "
        Me.picc_PIController1.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController1.TabIndex = 204
        '
        'picc_PIController2
        '
        Me.picc_PIController2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController2.Location = New System.Drawing.Point(381, 156)
        Me.picc_PIController2.Name = "picc_PIController2"
        Me.picc_PIController2.pbIPartDisableComparatorActive = True
        Me.picc_PIController2.pbP2PartComparatorActive = True
        Me.picc_PIController2.pbStaticValueOutActive = True
        Me.picc_PIController2.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController2.pbUserChangedControlSettings = False
        Me.picc_PIController2.pdMaxVoltValue = 11.0R
        Me.picc_PIController2.pdMinVoltValue = -11.0R
        Me.picc_PIController2.pdUoMaxValue = 10.0R
        Me.picc_PIController2.pdUoMinValue = -10.0R
        Me.picc_PIController2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController2.psControlName = "PI Controller 2"
        Me.picc_PIController2.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController2.TabIndex = 202
        '
        'picc_PIController3
        '
        Me.picc_PIController3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController3.Location = New System.Drawing.Point(381, 303)
        Me.picc_PIController3.Name = "picc_PIController3"
        Me.picc_PIController3.pbIPartDisableComparatorActive = True
        Me.picc_PIController3.pbP2PartComparatorActive = True
        Me.picc_PIController3.pbStaticValueOutActive = True
        Me.picc_PIController3.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController3.pbUserChangedControlSettings = False
        Me.picc_PIController3.pdMaxVoltValue = 11.0R
        Me.picc_PIController3.pdMinVoltValue = -11.0R
        Me.picc_PIController3.pdUoMaxValue = 10.0R
        Me.picc_PIController3.pdUoMinValue = -10.0R
        Me.picc_PIController3.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController3.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController3.psControlName = "PI Controller 3"
        Me.picc_PIController3.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController3.TabIndex = 202
        '
        'udcc_UdCorrectionControl0
        '
        Me.udcc_UdCorrectionControl0.Location = New System.Drawing.Point(921, 77)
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
        'pwmc_PWM1
        '
        Me.pwmc_PWM1.Location = New System.Drawing.Point(691, 215)
        Me.pwmc_PWM1.Name = "pwmc_PWM1"
        Me.pwmc_PWM1.pbHighPresicionModeActive = False
        Me.pwmc_PWM1.pbModeEnable = True
        Me.pwmc_PWM1.pbUserChangedControlSettings = False
        Me.pwmc_PWM1.pdDeltaIThrOff = 0.0R
        Me.pwmc_PWM1.pdDeltaIThrOn = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV1V4 = 0.0R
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
        Me.pwmc_PWM1.pdUoMaxValue = 10.0R
        Me.pwmc_PWM1.pdUoMinValue = -10.0R
        Me.pwmc_PWM1.pdV5OnThreshold = 0.0R
        Me.pwmc_PWM1.pdV6OnThreshold = 0.0R
        Me.pwmc_PWM1.piBlockModeSelectedIndex = 0
        Me.pwmc_PWM1.piDeadtimeV1V4SelectedIndex = 3
        Me.pwmc_PWM1.piDeadtimeV5SelectedIndex = 3
        Me.pwmc_PWM1.piDeadtimeV6SelectedIndex = 3
        Me.pwmc_PWM1.piDeadtimeV9V12SelectedIndex = 3
        Me.pwmc_PWM1.piMco_Delta_I_CompInputMuxSelectedIndex = 0
        Me.pwmc_PWM1.piModeSelectedIndex = 0
        Me.pwmc_PWM1.piV5V6BlocktimeSelectedIndex = 0
        Me.pwmc_PWM1.psControlName = "PWM PrimCtrl"
        Me.pwmc_PWM1.psDeadtimeV1V4SelectedItem = "1,0µSec"
        Me.pwmc_PWM1.psMco_Delta_I_CompInputMuxSelectedItem = "Disabled"
        Me.pwmc_PWM1.Size = New System.Drawing.Size(180, 25)
        Me.pwmc_PWM1.TabIndex = 687
        '
        'tabpg_USIHighspeedConfiguration
        '
        Me.tabpg_USIHighspeedConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.muxc_USIHighSpeedReturnChannel_USI2)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.muxc_USIHighSpeedReturnChannel_USI1)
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
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data channel to th" & _
    "e USI number"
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
        Me.lbl_HighSpeedTransferChannels.Location = New System.Drawing.Point(501, 74)
        Me.lbl_HighSpeedTransferChannels.Name = "lbl_HighSpeedTransferChannels"
        Me.lbl_HighSpeedTransferChannels.Size = New System.Drawing.Size(370, 39)
        Me.lbl_HighSpeedTransferChannels.TabIndex = 624
        Me.lbl_HighSpeedTransferChannels.Text = "Below is defined which intenal data should be connected to which outgoing HighSpee" & _
    "d transfer " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel ."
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
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(780, 571)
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
        Me.Label57.Location = New System.Drawing.Point(46, 30)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(84, 13)
        Me.Label57.TabIndex = 290
        Me.Label57.Text = "Flowmeter name"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(8, 226)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(35, 13)
        Me.Label69.TabIndex = 289
        Me.Label69.Text = "X30.6"
        '
        'tbo_WaterMeasurementFlowMeterName02
        '
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(49, 223)
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.tbo_WaterMeasurementFlowMeterName02.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName02.TabIndex = 288
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(8, 49)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 287
        Me.Label70.Text = "X30.5"
        '
        'tbo_WaterMeasurementFlowMeterName01
        '
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(49, 46)
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.tbo_WaterMeasurementFlowMeterName01.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName01.TabIndex = 286
        '
        'chk_WaterFlowLiveView
        '
        Me.chk_WaterFlowLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(435, 394)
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
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Location = New System.Drawing.Point(571, 394)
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
        Me.lbl_FlowMeterSettingsHeadline.Location = New System.Drawing.Point(8, 6)
        Me.lbl_FlowMeterSettingsHeadline.Name = "lbl_FlowMeterSettingsHeadline"
    End Sub
End Class
End Namespace
