Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'lbl_USIHighSpeedConfiguration_BoradToBoardConnection
        '
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Location = New System.Drawing.Point(659, 11)
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Name = "lbl_USIHighSpeedConfiguration_BoradToBoardConnection"
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Size = New System.Drawing.Size(334, 25)
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.TabIndex = 516
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection.Text = "Board to board USI connection"
        '
        'lbl_USIHighSpeedConfiguration_ClassicUSIConnection
        '
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.AutoSize = True
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Location = New System.Drawing.Point(27, 11)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Name = "lbl_USIHighSpeedConfiguration_ClassicUSIConnection"
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Size = New System.Drawing.Size(456, 25)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.TabIndex = 516
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Text = "Classic USI connection lower row (Slaves)"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(673, 80)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(81, 13)
        Me.Label176.TabIndex = 516
        Me.Label176.Text = "ADC multiplexer"
        '
        'btn_SendingHS_USI1
        '
        Me.btn_SendingHS_USI1.Enabled = False
        Me.btn_SendingHS_USI1.Location = New System.Drawing.Point(468, 419)
        Me.btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
        Me.btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI1.TabIndex = 510
        Me.btn_SendingHS_USI1.Text = "Slave USI 1"
        Me.btn_SendingHS_USI1.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Black
        Me.Label105.Enabled = False
        Me.Label105.Location = New System.Drawing.Point(849, 344)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(40, 2)
        Me.Label105.TabIndex = 509
        Me.Label105.Text = "Label60"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Black
        Me.Label104.Enabled = False
        Me.Label104.Location = New System.Drawing.Point(218, 301)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(35, 2)
        Me.Label104.TabIndex = 508
        Me.Label104.Text = "Label60"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(218, 261)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 506
        Me.Label103.Text = "Label60"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Black
        Me.Label102.Enabled = False
        Me.Label102.Location = New System.Drawing.Point(218, 221)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(35, 2)
        Me.Label102.TabIndex = 504
        Me.Label102.Text = "Label60"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Black
        Me.Label92.Enabled = False
        Me.Label92.Location = New System.Drawing.Point(867, 342)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(6, 6)
        Me.Label92.TabIndex = 502
        Me.Label92.Text = "Label92"
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Black
        Me.Label93.Enabled = False
        Me.Label93.Location = New System.Drawing.Point(867, 426)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(6, 6)
        Me.Label93.TabIndex = 501
        Me.Label93.Text = "Label93"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Black
        Me.Label94.Enabled = False
        Me.Label94.Location = New System.Drawing.Point(867, 386)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(6, 6)
        Me.Label94.TabIndex = 500
        Me.Label94.Text = "Label94"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Black
        Me.Label95.Enabled = False
        Me.Label95.Location = New System.Drawing.Point(869, 475)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(20, 2)
        Me.Label95.TabIndex = 499
        Me.Label95.Text = "Label60"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Black
        Me.Label96.Enabled = False
        Me.Label96.Location = New System.Drawing.Point(869, 428)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 2)
        Me.Label96.TabIndex = 496
        Me.Label96.Text = "Label60"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Black
        Me.Label97.Enabled = False
        Me.Label97.Location = New System.Drawing.Point(850, 388)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(40, 2)
        Me.Label97.TabIndex = 497
        Me.Label97.Text = "Label60"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(216, 408)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 498
        Me.Label98.Text = "Label60"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Black
        Me.Label99.Enabled = False
        Me.Label99.Location = New System.Drawing.Point(869, 345)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(2, 130)
        Me.Label99.TabIndex = 495
        Me.Label99.Text = "Label33"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(234, 406)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 494
        Me.Label91.Text = "Label91"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(234, 490)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(6, 6)
        Me.Label90.TabIndex = 493
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(234, 450)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 492
        Me.Label89.Text = "Label89"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Black
        Me.Label83.Enabled = False
        Me.Label83.Location = New System.Drawing.Point(1072, 475)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(10, 2)
        Me.Label83.TabIndex = 489
        Me.Label83.Text = "Label59"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(439, 539)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(10, 2)
        Me.Label71.TabIndex = 488
        Me.Label71.Text = "Label59"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Black
        Me.Label82.Enabled = False
        Me.Label82.Location = New System.Drawing.Point(1073, 390)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(10, 2)
        Me.Label82.TabIndex = 491
        Me.Label82.Text = "Label59"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(440, 454)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 2)
        Me.Label59.TabIndex = 490
        Me.Label59.Text = "Label59"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Black
        Me.Label88.Enabled = False
        Me.Label88.Location = New System.Drawing.Point(236, 539)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 2)
        Me.Label88.TabIndex = 482
        Me.Label88.Text = "Label60"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(236, 492)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 483
        Me.Label87.Text = "Label60"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(217, 452)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 480
        Me.Label86.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(218, 181)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 481
        Me.Label85.Text = "Label60"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Black
        Me.Label81.Enabled = False
        Me.Label81.Location = New System.Drawing.Point(1071, 430)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(10, 2)
        Me.Label81.TabIndex = 486
        Me.Label81.Text = "Label60"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Black
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(438, 494)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(10, 2)
        Me.Label70.TabIndex = 487
        Me.Label70.Text = "Label60"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Black
        Me.Label80.Enabled = False
        Me.Label80.Location = New System.Drawing.Point(1072, 345)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(10, 2)
        Me.Label80.TabIndex = 484
        Me.Label80.Text = "Label60"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(439, 409)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 2)
        Me.Label60.TabIndex = 485
        Me.Label60.Text = "Label60"
        '
        'btn_SendingHS_B2B_Slave2Master_USI6
        '
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Location = New System.Drawing.Point(1101, 440)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Name = "btn_SendingHS_B2B_Slave2Master_USI6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.TabIndex = 477
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Text = "Slave to Master USI 6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_USI3
        '
        Me.btn_SendingHS_USI3.Enabled = False
        Me.btn_SendingHS_USI3.Location = New System.Drawing.Point(468, 505)
        Me.btn_SendingHS_USI3.Name = "btn_SendingHS_USI3"
        Me.btn_SendingHS_USI3.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI3.TabIndex = 476
        Me.btn_SendingHS_USI3.Text = "Slave USI 3"
        Me.btn_SendingHS_USI3.UseVisualStyleBackColor = True
        '
        'btn_SendingHS_B2B_Slave2Master_USI5
        '
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Location = New System.Drawing.Point(1101, 356)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Name = "btn_SendingHS_B2B_Slave2Master_USI5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.TabIndex = 479
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Text = "Slave to Master USI 5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(1080, 458)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 17)
        Me.Label79.TabIndex = 473
        Me.Label79.Text = "Label36"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(447, 522)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 17)
        Me.Label69.TabIndex = 474
        Me.Label69.Text = "Label36"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Black
        Me.Label78.Enabled = False
        Me.Label78.Location = New System.Drawing.Point(1081, 373)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(2, 17)
        Me.Label78.TabIndex = 475
        Me.Label78.Text = "Label36"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(448, 437)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 472
        Me.Label61.Text = "Label36"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Black
        Me.Label77.Enabled = False
        Me.Label77.Location = New System.Drawing.Point(1080, 458)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(20, 2)
        Me.Label77.TabIndex = 469
        Me.Label77.Text = "Label37"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(447, 522)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 2)
        Me.Label68.TabIndex = 468
        Me.Label68.Text = "Label37"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Black
        Me.Label76.Enabled = False
        Me.Label76.Location = New System.Drawing.Point(1081, 373)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(20, 2)
        Me.Label76.TabIndex = 471
        Me.Label76.Text = "Label37"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Black
        Me.Label75.Enabled = False
        Me.Label75.Location = New System.Drawing.Point(1080, 430)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(2, 19)
        Me.Label75.TabIndex = 463
        Me.Label75.Text = "Label33"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(448, 437)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 470
        Me.Label62.Text = "Label37"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(447, 494)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 19)
        Me.Label67.TabIndex = 464
        Me.Label67.Text = "Label33"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Black
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(1080, 447)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(20, 2)
        Me.Label74.TabIndex = 460
        Me.Label74.Text = "Label34"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Enabled = False
        Me.Label84.Location = New System.Drawing.Point(236, 410)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(2, 129)
        Me.Label84.TabIndex = 467
        Me.Label84.Text = "Label33"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Black
        Me.Label73.Enabled = False
        Me.Label73.Location = New System.Drawing.Point(1081, 345)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(2, 19)
        Me.Label73.TabIndex = 466
        Me.Label73.Text = "Label33"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(447, 511)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 2)
        Me.Label66.TabIndex = 459
        Me.Label66.Text = "Label34"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Black
        Me.Label72.Enabled = False
        Me.Label72.Location = New System.Drawing.Point(1081, 362)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(20, 2)
        Me.Label72.TabIndex = 461
        Me.Label72.Text = "Label34"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(448, 409)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 465
        Me.Label64.Text = "Label33"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(448, 426)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 462
        Me.Label65.Text = "Label34"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(891, 446)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(164, 13)
        Me.Label145.TabIndex = 449
        Me.Label145.Text = "Board to board output lower word"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(891, 402)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(166, 13)
        Me.Label144.TabIndex = 451
        Me.Label144.Text = "Board to board output upper word"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(891, 362)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(164, 13)
        Me.Label143.TabIndex = 450
        Me.Label143.Text = "Board to board output lower word"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(891, 318)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(166, 13)
        Me.Label58.TabIndex = 452
        Me.Label58.Text = "Board to board output upper word"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(673, 318)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(81, 13)
        Me.Label101.TabIndex = 434
        Me.Label101.Text = "ADC multiplexer"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(39, 383)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(81, 13)
        Me.Label100.TabIndex = 436
        Me.Label100.Text = "ADC multiplexer"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(258, 511)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(158, 13)
        Me.Label142.TabIndex = 438
        Me.Label142.Text = "Highspeed Outputmux Lowword"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(258, 467)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(160, 13)
        Me.Label141.TabIndex = 437
        Me.Label141.Text = "Highspeed Outputmux Highword"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(258, 426)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(158, 13)
        Me.Label140.TabIndex = 435
        Me.Label140.Text = "Highspeed Outputmux Lowword"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(258, 383)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(160, 13)
        Me.Label57.TabIndex = 429
        Me.Label57.Text = "Highspeed Outputmux Highword"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(251, 295)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(97, 13)
        Me.Label138.TabIndex = 431
        Me.Label138.Text = "HighSpeed input D"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(251, 255)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(96, 13)
        Me.Label139.TabIndex = 433
        Me.Label139.Text = "HighSpeed input C"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(251, 215)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(96, 13)
        Me.Label137.TabIndex = 432
        Me.Label137.Text = "HighSpeed input B"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(251, 175)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(96, 13)
        Me.Label56.TabIndex = 430
        Me.Label56.Text = "HighSpeed input A"
        '
        'TABModuleConfiguration
        '
        Me.TABModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC3)
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC2)
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC1)
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC4)
        Me.TABModuleConfiguration.Controls.Add(Me.Label123)
        Me.TABModuleConfiguration.Controls.Add(Me.Label151)
        Me.TABModuleConfiguration.Controls.Add(Me.lbl_DACOffset)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_4)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_3)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_1)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_2)
        Me.TABModuleConfiguration.Controls.Add(Me.Label147)
        Me.TABModuleConfiguration.Controls.Add(Me.Label148)
        Me.TABModuleConfiguration.Controls.Add(Me.Label149)
        Me.TABModuleConfiguration.Controls.Add(Me.Label150)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_2)
        Me.TABModuleConfiguration.Controls.Add(Me.btn_SetDACConfiguartion)
        Me.TABModuleConfiguration.Controls.Add(Me.btn_PrepareForReset)
        Me.TABModuleConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TABModuleConfiguration.Name = "TABModuleConfiguration"
        Me.TABModuleConfiguration.Size = New System.Drawing.Size(1263, 587)
        Me.TABModuleConfiguration.TabIndex = 4
        Me.TABModuleConfiguration.Text = "Module configuration"
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(29, 111)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 337
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(29, 40)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 334
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(29, 64)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 335
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(29, 88)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 336
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(35, 24)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(93, 13)
        Me.Label123.TabIndex = 338
        Me.Label123.Text = "DAC configuration"
        '
        'Label151
        '
        Me.Label151.Location = New System.Drawing.Point(310, 29)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(52, 13)
        Me.Label151.TabIndex = 332
        Me.Label151.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(232, 29)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 333
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(310, 117)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 331
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(310, 93)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 330
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(310, 45)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 328
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(310, 69)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 329
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(290, 72)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(14, 13)
        Me.Label147.TabIndex = 327
        Me.Label147.Text = "V"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(290, 97)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(14, 13)
        Me.Label148.TabIndex = 326
        Me.Label148.Text = "V"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(290, 122)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(14, 13)
        Me.Label149.TabIndex = 325
        Me.Label149.Text = "V"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(290, 48)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(14, 13)
        Me.Label150.TabIndex = 324
        Me.Label150.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(232, 117)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 323
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(232, 93)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 322
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(232, 45)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 320
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(232, 69)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 321
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SetDACConfiguartion
        '
        Me.btn_SetDACConfiguartion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SetDACConfiguartion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SetDACConfiguartion.Location = New System.Drawing.Point(29, 146)
        Me.btn_SetDACConfiguartion.Name = "btn_SetDACConfiguartion"
        Me.btn_SetDACConfiguartion.Size = New System.Drawing.Size(189, 44)
        Me.btn_SetDACConfiguartion.TabIndex = 319
        Me.btn_SetDACConfiguartion.Text = "Write DAC configuration into module RAM"
        Me.btn_SetDACConfiguartion.UseVisualStyleBackColor = True
        '
        'btn_PrepareForReset
        '
        Me.btn_PrepareForReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_PrepareForReset.Location = New System.Drawing.Point(29, 380)
        Me.btn_PrepareForReset.Name = "btn_PrepareForReset"
        Me.btn_PrepareForReset.Size = New System.Drawing.Size(166, 36)
        Me.btn_PrepareForReset.TabIndex = 293
        Me.btn_PrepareForReset.Text = "Prepare for reset"
        Me.btn_PrepareForReset.UseVisualStyleBackColor = True
        '
        'btn_ResetInterlockSettingsToDdefaultValues
        '
        Me.btn_ResetInterlockSettingsToDdefaultValues.Location = New System.Drawing.Point(579, 323)
        Me.btn_ResetInterlockSettingsToDdefaultValues.Name = "btn_ResetInterlockSettingsToDdefaultValues"
        Me.btn_ResetInterlockSettingsToDdefaultValues.Size = New System.Drawing.Size(253, 23)
        Me.btn_ResetInterlockSettingsToDdefaultValues.TabIndex = 289
        Me.btn_ResetInterlockSettingsToDdefaultValues.Text = "Reset interlock settings to default values"
        Me.btn_ResetInterlockSettingsToDdefaultValues.UseVisualStyleBackColor = True
        '
        'frm_PSMIIPortA_7_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 637)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_PSMIIPortA_7_2"
        Me.ShowInTaskbar = False
        Me.Text = "Parallel Supply Module Version II Port A"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabInterlockConfiguration.PerformLayout()
        Me.TabPControllerConfiguration.ResumeLayout(False)
        Me.TabPControllerConfiguration.PerformLayout()
        Me.TabHighspeedConfiguartion.ResumeLayout(False)
        Me.TabHighspeedConfiguartion.PerformLayout()
        Me.TABModuleConfiguration.ResumeLayout(False)
        Me.TABModuleConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
