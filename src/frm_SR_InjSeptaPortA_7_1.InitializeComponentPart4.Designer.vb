Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Me.PWM_GeneratorInjSepta_7_2.psDeadtimeV1V4SelectedItem = "1,0µSec"
        Me.PWM_GeneratorInjSepta_7_2.psMco_Delta_I_CompInputMuxSelectedItem = "Disabled"
        Me.PWM_GeneratorInjSepta_7_2.Size = New System.Drawing.Size(180, 25)
        Me.PWM_GeneratorInjSepta_7_2.TabIndex = 623
        '
        'lbl_270Degrees
        '
        Me.lbl_270Degrees.AutoSize = True
        Me.lbl_270Degrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_270Degrees.Location = New System.Drawing.Point(766, 449)
        Me.lbl_270Degrees.Name = "lbl_270Degrees"
        Me.lbl_270Degrees.Size = New System.Drawing.Size(45, 20)
        Me.lbl_270Degrees.TabIndex = 622
        Me.lbl_270Degrees.Text = "270°"
        '
        'lbl_180Degrees
        '
        Me.lbl_180Degrees.AutoSize = True
        Me.lbl_180Degrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_180Degrees.Location = New System.Drawing.Point(766, 303)
        Me.lbl_180Degrees.Name = "lbl_180Degrees"
        Me.lbl_180Degrees.Size = New System.Drawing.Size(45, 20)
        Me.lbl_180Degrees.TabIndex = 621
        Me.lbl_180Degrees.Text = "180°"
        '
        'lbl_90Degrees
        '
        Me.lbl_90Degrees.AutoSize = True
        Me.lbl_90Degrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_90Degrees.Location = New System.Drawing.Point(766, 157)
        Me.lbl_90Degrees.Name = "lbl_90Degrees"
        Me.lbl_90Degrees.Size = New System.Drawing.Size(35, 20)
        Me.lbl_90Degrees.TabIndex = 620
        Me.lbl_90Degrees.Text = "90°"
        '
        'lbl_ZeroDegrees
        '
        Me.lbl_ZeroDegrees.AutoSize = True
        Me.lbl_ZeroDegrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZeroDegrees.Location = New System.Drawing.Point(776, 11)
        Me.lbl_ZeroDegrees.Name = "lbl_ZeroDegrees"
        Me.lbl_ZeroDegrees.Size = New System.Drawing.Size(25, 20)
        Me.lbl_ZeroDegrees.TabIndex = 619
        Me.lbl_ZeroDegrees.Text = "0°"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(138, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 2)
        Me.Label15.TabIndex = 566
        Me.Label15.Text = "Label15"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Black
        Me.Label52.Enabled = False
        Me.Label52.Location = New System.Drawing.Point(356, 483)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(2, 75)
        Me.Label52.TabIndex = 618
        Me.Label52.Text = "Label52"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Black
        Me.Label53.Enabled = False
        Me.Label53.Location = New System.Drawing.Point(226, 568)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(71, 2)
        Me.Label53.TabIndex = 617
        Me.Label53.Text = "Label53"
        '
        'lbl_ToDAC_C4
        '
        Me.lbl_ToDAC_C4.AutoSize = True
        Me.lbl_ToDAC_C4.Location = New System.Drawing.Point(225, 554)
        Me.lbl_ToDAC_C4.Name = "lbl_ToDAC_C4"
        Me.lbl_ToDAC_C4.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ToDAC_C4.TabIndex = 616
        Me.lbl_ToDAC_C4.Text = "to DACx"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Black
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(355, 337)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(2, 75)
        Me.Label49.TabIndex = 615
        Me.Label49.Text = "Label49"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Black
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(226, 422)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(71, 2)
        Me.Label50.TabIndex = 614
        Me.Label50.Text = "Label50"
        '
        'lbl_ToDAC_C3
        '
        Me.lbl_ToDAC_C3.AutoSize = True
        Me.lbl_ToDAC_C3.Location = New System.Drawing.Point(225, 408)
        Me.lbl_ToDAC_C3.Name = "lbl_ToDAC_C3"
        Me.lbl_ToDAC_C3.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ToDAC_C3.TabIndex = 613
        Me.lbl_ToDAC_C3.Text = "to DACx"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(139, 518)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 2)
        Me.Label38.TabIndex = 612
        Me.Label38.Text = "Label38"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(305, 518)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(15, 2)
        Me.Label40.TabIndex = 611
        Me.Label40.Text = "Label40"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(318, 480)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(2, 45)
        Me.Label41.TabIndex = 610
        Me.Label41.Text = "Label41"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(138, 464)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 2)
        Me.Label42.TabIndex = 609
        Me.Label42.Text = "Label42"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(318, 478)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(20, 2)
        Me.Label43.TabIndex = 608
        Me.Label43.Text = "Label43"
        '
        'lbl_ADC_MuxActC4
        '
        Me.lbl_ADC_MuxActC4.AutoSize = True
        Me.lbl_ADC_MuxActC4.Location = New System.Drawing.Point(13, 496)
        Me.lbl_ADC_MuxActC4.Name = "lbl_ADC_MuxActC4"
        Me.lbl_ADC_MuxActC4.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxActC4.TabIndex = 607
        Me.lbl_ADC_MuxActC4.Text = "ADC Multiplexer"
        '
        'lbl_ActValue_C4
        '
        Me.lbl_ActValue_C4.AutoSize = True
        Me.lbl_ActValue_C4.Location = New System.Drawing.Point(180, 498)
        Me.lbl_ActValue_C4.Name = "lbl_ActValue_C4"
        Me.lbl_ActValue_C4.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ActValue_C4.TabIndex = 606
        Me.lbl_ActValue_C4.Text = "Act Val"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Black
        Me.Label46.Enabled = False
        Me.Label46.Location = New System.Drawing.Point(306, 470)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 2)
        Me.Label46.TabIndex = 605
        Me.Label46.Text = "Label46"
        '
        'lbl_SetValue_C4
        '
        Me.lbl_SetValue_C4.AutoSize = True
        Me.lbl_SetValue_C4.Location = New System.Drawing.Point(180, 444)
        Me.lbl_SetValue_C4.Name = "lbl_SetValue_C4"
        Me.lbl_SetValue_C4.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SetValue_C4.TabIndex = 602
        Me.lbl_SetValue_C4.Text = "Set Value"
        '
        'lbl_ADC_MuxSetC4
        '
        Me.lbl_ADC_MuxSetC4.AutoSize = True
        Me.lbl_ADC_MuxSetC4.Location = New System.Drawing.Point(13, 444)
        Me.lbl_ADC_MuxSetC4.Name = "lbl_ADC_MuxSetC4"
        Me.lbl_ADC_MuxSetC4.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxSetC4.TabIndex = 600
        Me.lbl_ADC_MuxSetC4.Text = "ADC Multiplexer"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Black
        Me.Label26.Enabled = False
        Me.Label26.Location = New System.Drawing.Point(139, 376)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 2)
        Me.Label26.TabIndex = 598
        Me.Label26.Text = "Label26"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Black
        Me.Label28.Enabled = False
        Me.Label28.Location = New System.Drawing.Point(305, 376)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(15, 2)
        Me.Label28.TabIndex = 597
        Me.Label28.Text = "Label28"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Black
        Me.Label29.Enabled = False
        Me.Label29.Location = New System.Drawing.Point(318, 334)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(2, 45)
        Me.Label29.TabIndex = 596
        Me.Label29.Text = "Label29"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Black
        Me.Label30.Enabled = False
        Me.Label30.Location = New System.Drawing.Point(138, 322)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 2)
        Me.Label30.TabIndex = 595
        Me.Label30.Text = "Label30"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(318, 332)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 2)
        Me.Label31.TabIndex = 594
        Me.Label31.Text = "Label31"
        '
        'lbl_ADC_MuxActC3
        '
        Me.lbl_ADC_MuxActC3.AutoSize = True
        Me.lbl_ADC_MuxActC3.Location = New System.Drawing.Point(13, 353)
        Me.lbl_ADC_MuxActC3.Name = "lbl_ADC_MuxActC3"
        Me.lbl_ADC_MuxActC3.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxActC3.TabIndex = 593
        Me.lbl_ADC_MuxActC3.Text = "ADC Multiplexer"
        '
        'lbl_ActValue_C3
        '
        Me.lbl_ActValue_C3.AutoSize = True
        Me.lbl_ActValue_C3.Location = New System.Drawing.Point(180, 353)
        Me.lbl_ActValue_C3.Name = "lbl_ActValue_C3"
        Me.lbl_ActValue_C3.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ActValue_C3.TabIndex = 592
        Me.lbl_ActValue_C3.Text = "Act Val"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(306, 324)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(32, 2)
        Me.Label35.TabIndex = 591
        Me.Label35.Text = "Label35"
        '
        'lbl_SetValue_C3
        '
        Me.lbl_SetValue_C3.AutoSize = True
        Me.lbl_SetValue_C3.Location = New System.Drawing.Point(180, 298)
        Me.lbl_SetValue_C3.Name = "lbl_SetValue_C3"
        Me.lbl_SetValue_C3.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SetValue_C3.TabIndex = 588
        Me.lbl_SetValue_C3.Text = "Set Value"
        '
        'lbl_ADC_MuxSetC3
        '
        Me.lbl_ADC_MuxSetC3.AutoSize = True
        Me.lbl_ADC_MuxSetC3.Location = New System.Drawing.Point(13, 298)
        Me.lbl_ADC_MuxSetC3.Name = "lbl_ADC_MuxSetC3"
        Me.lbl_ADC_MuxSetC3.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxSetC3.TabIndex = 586
        Me.lbl_ADC_MuxSetC3.Text = "ADC Multiplexer"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Black
        Me.Label27.Enabled = False
        Me.Label27.Location = New System.Drawing.Point(356, 191)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(2, 75)
        Me.Label27.TabIndex = 572
        Me.Label27.Text = "Label27"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(594, 469)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 2)
        Me.Label18.TabIndex = 582
        Me.Label18.Text = "Label18"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(377, 469)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 2)
        Me.Label19.TabIndex = 580
        Me.Label19.Text = "Label19"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Black
        Me.Label23.Enabled = False
        Me.Label23.Location = New System.Drawing.Point(594, 323)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(20, 2)
        Me.Label23.TabIndex = 578
        Me.Label23.Text = "Label23"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Black
        Me.Label24.Enabled = False
        Me.Label24.Location = New System.Drawing.Point(377, 323)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 2)
        Me.Label24.TabIndex = 576
        Me.Label24.Text = "Label24"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Black
        Me.Label25.Enabled = False
        Me.Label25.Location = New System.Drawing.Point(226, 276)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 2)
        Me.Label25.TabIndex = 571
        Me.Label25.Text = "Label25"
        '
        'lbl_ToDAC_C2
        '
        Me.lbl_ToDAC_C2.AutoSize = True
        Me.lbl_ToDAC_C2.Location = New System.Drawing.Point(225, 262)
        Me.lbl_ToDAC_C2.Name = "lbl_ToDAC_C2"
        Me.lbl_ToDAC_C2.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ToDAC_C2.TabIndex = 570
        Me.lbl_ToDAC_C2.Text = "to DACx"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(139, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 2)
        Me.Label10.TabIndex = 569
        Me.Label10.Text = "Label10"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(305, 232)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 2)
        Me.Label11.TabIndex = 568
        Me.Label11.Text = "Label11"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(318, 188)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(2, 45)
        Me.Label13.TabIndex = 567
        Me.Label13.Text = "Label13"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(318, 186)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 2)
        Me.Label16.TabIndex = 565
        Me.Label16.Text = "Label16"
        '
        'lbl_ADC_MuxActC2
        '
        Me.lbl_ADC_MuxActC2.AutoSize = True
        Me.lbl_ADC_MuxActC2.Location = New System.Drawing.Point(13, 207)
        Me.lbl_ADC_MuxActC2.Name = "lbl_ADC_MuxActC2"
        Me.lbl_ADC_MuxActC2.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxActC2.TabIndex = 564
        Me.lbl_ADC_MuxActC2.Text = "ADC Multiplexer"
        '
        'lbl_ActValue_C2
        '
        Me.lbl_ActValue_C2.AutoSize = True
        Me.lbl_ActValue_C2.Location = New System.Drawing.Point(180, 207)
        Me.lbl_ActValue_C2.Name = "lbl_ActValue_C2"
        Me.lbl_ActValue_C2.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ActValue_C2.TabIndex = 563
        Me.lbl_ActValue_C2.Text = "Act Val"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Black
        Me.Label22.Enabled = False
        Me.Label22.Location = New System.Drawing.Point(306, 178)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 2)
        Me.Label22.TabIndex = 562
        Me.Label22.Text = "Label22"
        '
        'lbl_SetValue_C2
        '
        Me.lbl_SetValue_C2.AutoSize = True
        Me.lbl_SetValue_C2.Location = New System.Drawing.Point(180, 152)
        Me.lbl_SetValue_C2.Name = "lbl_SetValue_C2"
        Me.lbl_SetValue_C2.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SetValue_C2.TabIndex = 559
        Me.lbl_SetValue_C2.Text = "Set Value"
        '
        'lbl_ADC_MuxSetC2
        '
        Me.lbl_ADC_MuxSetC2.AutoSize = True
        Me.lbl_ADC_MuxSetC2.Location = New System.Drawing.Point(13, 152)
        Me.lbl_ADC_MuxSetC2.Name = "lbl_ADC_MuxSetC2"
        Me.lbl_ADC_MuxSetC2.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxSetC2.TabIndex = 557
        Me.lbl_ADC_MuxSetC2.Text = "ADC Multiplexer"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(594, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 2)
        Me.Label5.TabIndex = 555
        Me.Label5.Text = "Label5"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(377, 177)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 2)
        Me.Label8.TabIndex = 553
        Me.Label8.Text = "Label8"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(139, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 2)
        Me.Label4.TabIndex = 550
        Me.Label4.Text = "Label4"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(304, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 2)
        Me.Label2.TabIndex = 549
        Me.Label2.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(317, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(2, 45)
        Me.Label1.TabIndex = 548
        Me.Label1.Text = "Label1"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(138, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 2)
        Me.Label39.TabIndex = 547
        Me.Label39.Text = "Label39"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(227, 130)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 2)
        Me.Label20.TabIndex = 412
        Me.Label20.Text = "Label20"
        '
        'lbl_ToDAC_C1
        '
        Me.lbl_ToDAC_C1.AutoSize = True
        Me.lbl_ToDAC_C1.Location = New System.Drawing.Point(225, 116)
        Me.lbl_ToDAC_C1.Name = "lbl_ToDAC_C1"
        Me.lbl_ToDAC_C1.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ToDAC_C1.TabIndex = 408
        Me.lbl_ToDAC_C1.Text = "to DACx"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(594, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 2)
        Me.Label12.TabIndex = 442
        Me.Label12.Text = "Label12"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(377, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 2)
        Me.Label21.TabIndex = 413
        Me.Label21.Text = "Label21"
        '
        'lbl_Timer2
        '
        Me.lbl_Timer2.AutoSize = True
        Me.lbl_Timer2.Location = New System.Drawing.Point(967, 366)
        Me.lbl_Timer2.Name = "lbl_Timer2"
        Me.lbl_Timer2.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Timer2.TabIndex = 507
        Me.lbl_Timer2.Text = "Timer2"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(317, 40)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 2)
        Me.Label34.TabIndex = 441
        Me.Label34.Text = "Label34"
        '
        'lbl_ADC_MuxActC1
        '
        Me.lbl_ADC_MuxActC1.AutoSize = True
        Me.lbl_ADC_MuxActC1.Location = New System.Drawing.Point(13, 61)
        Me.lbl_ADC_MuxActC1.Name = "lbl_ADC_MuxActC1"
        Me.lbl_ADC_MuxActC1.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxActC1.TabIndex = 437
        Me.lbl_ADC_MuxActC1.Text = "ADC Multiplexer"
        '
        'lbl_ActValue_C1
        '
        Me.lbl_ActValue_C1.AutoSize = True
        Me.lbl_ActValue_C1.Location = New System.Drawing.Point(180, 61)
        Me.lbl_ActValue_C1.Name = "lbl_ActValue_C1"
        Me.lbl_ActValue_C1.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ActValue_C1.TabIndex = 435
        Me.lbl_ActValue_C1.Text = "Act Val"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(305, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 2)
        Me.Label17.TabIndex = 409
        Me.Label17.Text = "Label17"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(356, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(2, 75)
        Me.Label14.TabIndex = 407
        Me.Label14.Text = "Label14"
        '
        'lbl_SetValue_C1
        '
        Me.lbl_SetValue_C1.AutoSize = True
        Me.lbl_SetValue_C1.Location = New System.Drawing.Point(180, 6)
        Me.lbl_SetValue_C1.Name = "lbl_SetValue_C1"
        Me.lbl_SetValue_C1.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SetValue_C1.TabIndex = 400
        Me.lbl_SetValue_C1.Text = "Set Value"
        '
        'lbl_ADC_MuxSetC1
        '
        Me.lbl_ADC_MuxSetC1.AutoSize = True
        Me.lbl_ADC_MuxSetC1.Location = New System.Drawing.Point(13, 6)
        Me.lbl_ADC_MuxSetC1.Name = "lbl_ADC_MuxSetC1"
        Me.lbl_ADC_MuxSetC1.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxSetC1.TabIndex = 397
        Me.lbl_ADC_MuxSetC1.Text = "ADC Multiplexer"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(1116, 548)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(103, 44)
        Me.chk_ControllerLiveView.TabIndex = 393
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(1222, 468)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(14, 13)
        Me.Label118.TabIndex = 279
        Me.Label118.Text = "V"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(1222, 493)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(14, 13)
        Me.Label117.TabIndex = 278
        Me.Label117.Text = "V"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(1222, 518)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(14, 13)
        Me.Label116.TabIndex = 277
        Me.Label116.Text = "V"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(1222, 444)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(14, 13)
        Me.Label115.TabIndex = 276
        Me.Label115.Text = "V"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(1219, 413)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(29, 13)
        Me.Label114.TabIndex = 275
        Me.Label114.Text = "Sec."
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(1219, 388)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(29, 13)
        Me.Label113.TabIndex = 274
        Me.Label113.Text = "Sec."
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(1219, 364)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(29, 13)
        Me.Label112.TabIndex = 273
        Me.Label112.Text = "Sec."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(1219, 340)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(29, 13)
        Me.Label110.TabIndex = 272
        Me.Label110.Text = "Sec."
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(967, 412)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(133, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 271
        Me.lbl_BlockingTimeForReclosing.Text = "BlockingTimeForReclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(967, 388)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(184, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 270
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "BlockingTimeBeforeControllerEnables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(967, 340)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(176, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 269
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "ChargingTimeForTheCapacitorBank"
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(1157, 409)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 252
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(1157, 385)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 251
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(1157, 337)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 249
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_WaitTime2Value
        '
        Me.tbo_WaitTime2Value.Enabled = False
        Me.tbo_WaitTime2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_WaitTime2Value.Location = New System.Drawing.Point(1157, 361)
        Me.tbo_WaitTime2Value.Name = "tbo_WaitTime2Value"
        Me.tbo_WaitTime2Value.Size = New System.Drawing.Size(62, 20)
        Me.tbo_WaitTime2Value.TabIndex = 250
        Me.tbo_WaitTime2Value.Text = "0"
        Me.tbo_WaitTime2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteParamToRAM
        '
        Me.btn_WriteParamToRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteParamToRAM.Location = New System.Drawing.Point(961, 548)
        Me.btn_WriteParamToRAM.Name = "btn_WriteParamToRAM"
        Me.btn_WriteParamToRAM.Size = New System.Drawing.Size(149, 44)
        Me.btn_WriteParamToRAM.TabIndex = 248
        Me.btn_WriteParamToRAM.Text = "Write parameter to RAM"
        Me.btn_WriteParamToRAM.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueD
        '
        Me.btn_SendSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueD.Location = New System.Drawing.Point(961, 513)
        Me.btn_SendSetValueD.Name = "btn_SendSetValueD"
        Me.btn_SendSetValueD.Size = New System.Drawing.Size(149, 20)
        Me.btn_SendSetValueD.TabIndex = 242
        Me.btn_SendSetValueD.Text = "Setvalue D"
        Me.btn_SendSetValueD.UseVisualStyleBackColor = True
        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(1157, 513)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Size = New System.Drawing.Size(62, 20)
        Me.tbo_SetValueD.TabIndex = 241
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SendSetValueC
        '
        Me.btn_SendSetValueC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueC.Location = New System.Drawing.Point(961, 488)
        Me.btn_SendSetValueC.Name = "btn_SendSetValueC"
        Me.btn_SendSetValueC.Size = New System.Drawing.Size(149, 20)
        Me.btn_SendSetValueC.TabIndex = 240
        Me.btn_SendSetValueC.Text = "Setvalue C"
        Me.btn_SendSetValueC.UseVisualStyleBackColor = True
        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(1157, 489)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Size = New System.Drawing.Size(62, 20)
        Me.tbo_SetValueC.TabIndex = 239
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SendSetValueB
        '
        Me.btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(961, 464)
        Me.btn_SendSetValueB.Name = "btn_SendSetValueB"
        Me.btn_SendSetValueB.Size = New System.Drawing.Size(149, 20)
        Me.btn_SendSetValueB.TabIndex = 238
        Me.btn_SendSetValueB.Text = "Setvalue B"
        Me.btn_SendSetValueB.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueA
        '
        Me.btn_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(961, 441)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(149, 20)
        Me.btn_SendSetValueA.TabIndex = 236
        Me.btn_SendSetValueA.Text = "Setvalue A"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(1157, 441)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(62, 20)
        Me.tbo_SetValueA.TabIndex = 235
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(1157, 465)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(62, 20)
        Me.tbo_SetValueB.TabIndex = 237
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DifferenceMultiplierC2
        '
        Me.DifferenceMultiplierC2.Location = New System.Drawing.Point(297, 265)
        Me.DifferenceMultiplierC2.Name = "DifferenceMultiplierC2"
        Me.DifferenceMultiplierC2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierC2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierC2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierC2.psControlName = "Multiplier"
        Me.DifferenceMultiplierC2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierC2.TabIndex = 551
        '
        'PiController_C4
        '
        Me.PiController_C4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController_C4.Location = New System.Drawing.Point(424, 452)
        Me.PiController_C4.Name = "PiController_C4"
        Me.PiController_C4.pbchk_ExpertMode_Visible = True
        Me.PiController_C4.pbCoeffSelectorImplemented = True
        Me.PiController_C4.pbIPartDisableComparatorActive = True
        Me.PiController_C4.pbP2LogicCombinedComparatorEnable = True
        Me.PiController_C4.pbP2PartComparatorActive = True
        Me.PiController_C4.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController_C4.pbStaticValueOutActive = True
        Me.PiController_C4.pbStaticValueOutComparatorEnable = True
        Me.PiController_C4.pbUserChangedControlSettings = False
        Me.PiController_C4.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController_C4.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController_C4.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController_C4.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController_C4.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController_C4.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController_C4.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController_C4.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController_C4.pdMaxVoltValue = 11.0R
        Me.PiController_C4.pdMinVoltValue = -11.0R
        Me.PiController_C4.pdUoMaxValue = 10.0R
        Me.PiController_C4.pdUoMinValue = -10.0R
        Me.PiController_C4.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController_C4.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController_C4.psControlName = "PI controller"
        Me.PiController_C4.Size = New System.Drawing.Size(170, 140)
        Me.PiController_C4.TabIndex = 584
        '
        'PiController_C3
        '
        Me.PiController_C3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController_C3.Location = New System.Drawing.Point(424, 306)
        Me.PiController_C3.Name = "PiController_C3"
        Me.PiController_C3.pbchk_ExpertMode_Visible = True
        Me.PiController_C3.pbCoeffSelectorImplemented = True
        Me.PiController_C3.pbIPartDisableComparatorActive = True
        Me.PiController_C3.pbP2LogicCombinedComparatorEnable = True
        Me.PiController_C3.pbP2PartComparatorActive = True
        Me.PiController_C3.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController_C3.pbStaticValueOutActive = True
        Me.PiController_C3.pbStaticValueOutComparatorEnable = True
        Me.PiController_C3.pbUserChangedControlSettings = False
        Me.PiController_C3.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController_C3.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController_C3.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController_C3.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController_C3.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController_C3.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController_C3.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController_C3.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController_C3.pdMaxVoltValue = 11.0R
        Me.PiController_C3.pdMinVoltValue = -11.0R
        Me.PiController_C3.pdUoMaxValue = 10.0R
        Me.PiController_C3.pdUoMinValue = -10.0R
        Me.PiController_C3.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController_C3.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController_C3.psControlName = "PI controller"
        Me.PiController_C3.Size = New System.Drawing.Size(170, 140)
        Me.PiController_C3.TabIndex = 583
        '
        'DifferenceMultiplierC3
        '
        Me.DifferenceMultiplierC3.Location = New System.Drawing.Point(295, 411)
        Me.DifferenceMultiplierC3.Name = "DifferenceMultiplierC3"
        Me.DifferenceMultiplierC3.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierC3.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierC3.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierC3.psControlName = "Multiplier"
        Me.DifferenceMultiplierC3.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierC3.TabIndex = 575
        '
        'DifferenceMultiplierC4
        '
        Me.DifferenceMultiplierC4.Location = New System.Drawing.Point(297, 555)
        Me.DifferenceMultiplierC4.Name = "DifferenceMultiplierC4"
        Me.DifferenceMultiplierC4.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierC4.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierC4.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierC4.psControlName = "Multiplier"
        Me.DifferenceMultiplierC4.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierC4.TabIndex = 579
        '
        'PiController_C2
        '
        Me.PiController_C2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController_C2.Location = New System.Drawing.Point(424, 160)
        Me.PiController_C2.Name = "PiController_C2"
        Me.PiController_C2.pbchk_ExpertMode_Visible = True
        Me.PiController_C2.pbCoeffSelectorImplemented = True
        Me.PiController_C2.pbIPartDisableComparatorActive = True
        Me.PiController_C2.pbP2LogicCombinedComparatorEnable = True
        Me.PiController_C2.pbP2PartComparatorActive = True
        Me.PiController_C2.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController_C2.pbStaticValueOutActive = True
        Me.PiController_C2.pbStaticValueOutComparatorEnable = True
        Me.PiController_C2.pbUserChangedControlSettings = False
        Me.PiController_C2.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController_C2.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController_C2.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController_C2.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController_C2.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController_C2.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController_C2.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController_C2.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController_C2.pdMaxVoltValue = 11.0R
        Me.PiController_C2.pdMinVoltValue = -11.0R
        Me.PiController_C2.pdUoMaxValue = 10.0R
        Me.PiController_C2.pdUoMinValue = -10.0R
        Me.PiController_C2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController_C2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController_C2.psControlName = "PI controller"
        Me.PiController_C2.Size = New System.Drawing.Size(170, 140)
        Me.PiController_C2.TabIndex = 574
        '
        'PiController_C1
        '
        Me.PiController_C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController_C1.Location = New System.Drawing.Point(424, 14)
        Me.PiController_C1.Name = "PiController_C1"
        Me.PiController_C1.pbchk_ExpertMode_Visible = True
        Me.PiController_C1.pbCoeffSelectorImplemented = True
        Me.PiController_C1.pbIPartDisableComparatorActive = True
        Me.PiController_C1.pbP2LogicCombinedComparatorEnable = True
        Me.PiController_C1.pbP2PartComparatorActive = True
        Me.PiController_C1.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController_C1.pbStaticValueOutActive = True
        Me.PiController_C1.pbStaticValueOutComparatorEnable = True
        Me.PiController_C1.pbUserChangedControlSettings = False
        Me.PiController_C1.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController_C1.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController_C1.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController_C1.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController_C1.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController_C1.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController_C1.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController_C1.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController_C1.pdMaxVoltValue = 11.0R
        Me.PiController_C1.pdMinVoltValue = -11.0R
        Me.PiController_C1.pdUoMaxValue = 10.0R
        Me.PiController_C1.pdUoMinValue = -10.0R
        Me.PiController_C1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController_C1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController_C1.psControlName = "PI controller"
        Me.PiController_C1.Size = New System.Drawing.Size(170, 140)
        Me.PiController_C1.TabIndex = 573
        '
        'DifferenceMultiplierC1
        '
        Me.DifferenceMultiplierC1.Location = New System.Drawing.Point(297, 119)
        Me.DifferenceMultiplierC1.Name = "DifferenceMultiplierC1"
        Me.DifferenceMultiplierC1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierC1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierC1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierC1.psControlName = "Multiplier"
        Me.DifferenceMultiplierC1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierC1.TabIndex = 139
        '
        'TabHighspeedConfiguartion
        '
        Me.TabHighspeedConfiguartion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedInput_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI1_Up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedOutputADC_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedOutputADC_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_HighspeedInput_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI1_Dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI3_Up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.MuxControl_SendingHS_USI3_Dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_WrHS_Param)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label107)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label196)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_DefineHS_DummyModuleUSI3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ADC_SendingHS_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHighSpeedData)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label103)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label85)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ReceivedHighSpeedData)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedChCfg)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label91)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label90)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label89)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label71)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label59)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label88)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label87)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label86)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label70)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label60)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label69)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label61)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label68)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label62)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label67)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label84)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label66)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label64)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label65)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ADC_SendingHS_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI3_dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI3_up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI1_dw)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_SendingHS_USI1_up)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_IncomingHS_B)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_IncomingHS_A)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label98)
        Me.TabHighspeedConfiguartion.Location = New System.Drawing.Point(4, 22)
        Me.TabHighspeedConfiguartion.Name = "TabHighspeedConfiguartion"
        Me.TabHighspeedConfiguartion.Size = New System.Drawing.Size(1252, 601)
        Me.TabHighspeedConfiguartion.TabIndex = 3
        Me.TabHighspeedConfiguartion.Text = "USI Highspeed Configuration"
        '
        'MuxControl_SendingHS_USI3_Dw
        '
        Me.MuxControl_SendingHS_USI3_Dw.Location = New System.Drawing.Point(845, 300)
        Me.MuxControl_SendingHS_USI3_Dw.Name = "MuxControl_SendingHS_USI3_Dw"
        Me.MuxControl_SendingHS_USI3_Dw.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI3_Dw.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI3_Dw.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI3_Dw.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI3_Dw.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI3_Dw.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI3_Dw.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI3_Dw.TabIndex = 324
        '
        'MuxControl_SendingHS_USI3_Up
        '
        Me.MuxControl_SendingHS_USI3_Up.Location = New System.Drawing.Point(845, 255)
        Me.MuxControl_SendingHS_USI3_Up.Name = "MuxControl_SendingHS_USI3_Up"
        Me.MuxControl_SendingHS_USI3_Up.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI3_Up.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI3_Up.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI3_Up.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI3_Up.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI3_Up.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI3_Up.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI3_Up.TabIndex = 325
        '
        'MuxControl_SendingHS_USI1_Dw
        '
        Me.MuxControl_SendingHS_USI1_Dw.Location = New System.Drawing.Point(845, 214)
        Me.MuxControl_SendingHS_USI1_Dw.Name = "MuxControl_SendingHS_USI1_Dw"
        Me.MuxControl_SendingHS_USI1_Dw.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI1_Dw.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI1_Dw.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI1_Dw.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI1_Dw.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI1_Dw.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI1_Dw.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI1_Dw.TabIndex = 327
        '
        'MuxControl_HighspeedInput_B
        '
        Me.MuxControl_HighspeedInput_B.Location = New System.Drawing.Point(31, 289)
        Me.MuxControl_HighspeedInput_B.Name = "MuxControl_HighspeedInput_B"
        Me.MuxControl_HighspeedInput_B.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_B.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_B.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_B.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_B.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_B.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_B.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_B.TabIndex = 328
        '
        'MuxControl_HighspeedOutputADC_B
        '
        Me.MuxControl_HighspeedOutputADC_B.Location = New System.Drawing.Point(679, 214)
        Me.MuxControl_HighspeedOutputADC_B.Name = "MuxControl_HighspeedOutputADC_B"
        Me.MuxControl_HighspeedOutputADC_B.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedOutputADC_B.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedOutputADC_B.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedOutputADC_B.piControlLargeWidth = 190
        Me.MuxControl_HighspeedOutputADC_B.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedOutputADC_B.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedOutputADC_B.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedOutputADC_B.TabIndex = 321
        '
        'MuxControl_HighspeedOutputADC_A
        '
        Me.MuxControl_HighspeedOutputADC_A.Location = New System.Drawing.Point(679, 170)
        Me.MuxControl_HighspeedOutputADC_A.Name = "MuxControl_HighspeedOutputADC_A"
        Me.MuxControl_HighspeedOutputADC_A.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedOutputADC_A.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedOutputADC_A.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedOutputADC_A.piControlLargeWidth = 190
        Me.MuxControl_HighspeedOutputADC_A.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedOutputADC_A.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedOutputADC_A.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedOutputADC_A.TabIndex = 322
        '
        'MuxControl_SendingHS_USI1_Up
        '
        Me.MuxControl_SendingHS_USI1_Up.Location = New System.Drawing.Point(845, 171)
        Me.MuxControl_SendingHS_USI1_Up.Name = "MuxControl_SendingHS_USI1_Up"
        Me.MuxControl_SendingHS_USI1_Up.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI1_Up.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI1_Up.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI1_Up.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI1_Up.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI1_Up.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI1_Up.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI1_Up.TabIndex = 320
        '
        'MuxControl_HighspeedInput_A
        '
        Me.MuxControl_HighspeedInput_A.Location = New System.Drawing.Point(31, 248)
        Me.MuxControl_HighspeedInput_A.Name = "MuxControl_HighspeedInput_A"
        Me.MuxControl_HighspeedInput_A.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_A.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_A.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_A.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_A.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_A.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_A.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_A.TabIndex = 319
        '
        'btn_WrHS_Param
        '
        Me.btn_WrHS_Param.Location = New System.Drawing.Point(565, 524)
        Me.btn_WrHS_Param.Name = "btn_WrHS_Param"
        Me.btn_WrHS_Param.Size = New System.Drawing.Size(123, 46)
        Me.btn_WrHS_Param.TabIndex = 579
        Me.btn_WrHS_Param.Text = "Write HS param"
        Me.btn_WrHS_Param.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(626, 20)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 550)
        Me.Label107.TabIndex = 578
        Me.Label107.Text = "Label33"
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(28, 105)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 577
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data channel to the USI number"
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Black
        Me.Label196.Enabled = False
        Me.Label196.Location = New System.Drawing.Point(11, 162)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(591, 1)
        Me.Label196.TabIndex = 576
        Me.Label196.Text = "Label60"
        '
    End Sub


End Class
End Namespace
