Namespace Power_Config_Advanced
Partial Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgenden Prozeduren sind für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Me.BtB_MasterToSlaveMuxControl4.TabIndex = 404
        '
        'BtB_MasterToSlaveMuxControl3
        '
        Me.BtB_MasterToSlaveMuxControl3.Location = New System.Drawing.Point(775, 504)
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
        'BtB_MasterToSlaveMuxControl2
        '
        Me.BtB_MasterToSlaveMuxControl2.Location = New System.Drawing.Point(775, 463)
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
        'BtB_ADCMasterToSlaveMuxControl2
        '
        Me.BtB_ADCMasterToSlaveMuxControl2.Location = New System.Drawing.Point(552, 463)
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
        'BtB_ADCMasterToSlaveMuxControl1
        '
        Me.BtB_ADCMasterToSlaveMuxControl1.Location = New System.Drawing.Point(552, 420)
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
        'BtB_MasterToSlaveMuxControl1
        '
        Me.BtB_MasterToSlaveMuxControl1.Location = New System.Drawing.Point(775, 420)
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
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.Black
        Me.Label109.Enabled = False
        Me.Label109.Location = New System.Drawing.Point(215, 175)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(6, 6)
        Me.Label109.TabIndex = 395
        Me.Label109.Text = "Label109"
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Black
        Me.Label106.Enabled = False
        Me.Label106.Location = New System.Drawing.Point(215, 46)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(6, 6)
        Me.Label106.TabIndex = 394
        Me.Label106.Text = "Label106"
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(215, 130)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(6, 6)
        Me.Label107.TabIndex = 393
        Me.Label107.Text = "Label107"
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Black
        Me.Label108.Enabled = False
        Me.Label108.Location = New System.Drawing.Point(215, 89)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(6, 6)
        Me.Label108.TabIndex = 392
        Me.Label108.Text = "Label108"
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Black
        Me.Label111.Enabled = False
        Me.Label111.Location = New System.Drawing.Point(217, 48)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(2, 131)
        Me.Label111.TabIndex = 391
        Me.Label111.Text = "Label33"
        '
        'btn_Slave2Master_USI1
        '
        Me.btn_Slave2Master_USI1.Enabled = False
        Me.btn_Slave2Master_USI1.Location = New System.Drawing.Point(989, 57)
        Me.btn_Slave2Master_USI1.Name = "btn_Slave2Master_USI1"
        Me.btn_Slave2Master_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_Slave2Master_USI1.TabIndex = 390
        Me.btn_Slave2Master_USI1.Text = "Slave to Master USI 1"
        Me.btn_Slave2Master_USI1.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Black
        Me.Label105.Enabled = False
        Me.Label105.Location = New System.Drawing.Point(737, 238)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(40, 2)
        Me.Label105.TabIndex = 389
        Me.Label105.Text = "Label60"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Black
        Me.Label104.Enabled = False
        Me.Label104.Location = New System.Drawing.Point(201, 177)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(35, 2)
        Me.Label104.TabIndex = 388
        Me.Label104.Text = "Label60"
        '
        'btn_Master2Slave_USI6
        '
        Me.btn_Master2Slave_USI6.Enabled = False
        Me.btn_Master2Slave_USI6.Location = New System.Drawing.Point(73, 166)
        Me.btn_Master2Slave_USI6.Name = "btn_Master2Slave_USI6"
        Me.btn_Master2Slave_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_Master2Slave_USI6.TabIndex = 387
        Me.btn_Master2Slave_USI6.Text = "Master to Slave USI 6"
        Me.btn_Master2Slave_USI6.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(201, 132)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 386
        Me.Label103.Text = "Label60"
        '
        'btn_Master2Slave_USI5
        '
        Me.btn_Master2Slave_USI5.Enabled = False
        Me.btn_Master2Slave_USI5.Location = New System.Drawing.Point(73, 121)
        Me.btn_Master2Slave_USI5.Name = "btn_Master2Slave_USI5"
        Me.btn_Master2Slave_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_Master2Slave_USI5.TabIndex = 385
        Me.btn_Master2Slave_USI5.Text = "Master to Slave USI 5"
        Me.btn_Master2Slave_USI5.UseVisualStyleBackColor = True
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Black
        Me.Label102.Enabled = False
        Me.Label102.Location = New System.Drawing.Point(201, 91)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(35, 2)
        Me.Label102.TabIndex = 384
        Me.Label102.Text = "Label60"
        '
        'btn_Master2Slave_USI2
        '
        Me.btn_Master2Slave_USI2.Enabled = False
        Me.btn_Master2Slave_USI2.Location = New System.Drawing.Point(73, 80)
        Me.btn_Master2Slave_USI2.Name = "btn_Master2Slave_USI2"
        Me.btn_Master2Slave_USI2.Size = New System.Drawing.Size(130, 25)
        Me.btn_Master2Slave_USI2.TabIndex = 383
        Me.btn_Master2Slave_USI2.Text = "Master to Slave USI 2"
        Me.btn_Master2Slave_USI2.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Black
        Me.Label92.Enabled = False
        Me.Label92.Location = New System.Drawing.Point(755, 236)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(6, 6)
        Me.Label92.TabIndex = 382
        Me.Label92.Text = "Label92"
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Black
        Me.Label93.Enabled = False
        Me.Label93.Location = New System.Drawing.Point(755, 320)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(6, 6)
        Me.Label93.TabIndex = 381
        Me.Label93.Text = "Label93"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Black
        Me.Label94.Enabled = False
        Me.Label94.Location = New System.Drawing.Point(755, 280)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(6, 6)
        Me.Label94.TabIndex = 380
        Me.Label94.Text = "Label94"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Black
        Me.Label95.Enabled = False
        Me.Label95.Location = New System.Drawing.Point(757, 369)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(20, 2)
        Me.Label95.TabIndex = 379
        Me.Label95.Text = "Label60"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Black
        Me.Label96.Enabled = False
        Me.Label96.Location = New System.Drawing.Point(757, 322)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 2)
        Me.Label96.TabIndex = 376
        Me.Label96.Text = "Label60"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Black
        Me.Label97.Enabled = False
        Me.Label97.Location = New System.Drawing.Point(738, 282)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(40, 2)
        Me.Label97.TabIndex = 377
        Me.Label97.Text = "Label60"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(737, 46)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 378
        Me.Label98.Text = "Label60"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Black
        Me.Label99.Enabled = False
        Me.Label99.Location = New System.Drawing.Point(757, 239)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(2, 130)
        Me.Label99.TabIndex = 375
        Me.Label99.Text = "Label33"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(755, 44)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 374
        Me.Label91.Text = "Label91"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(755, 128)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(6, 6)
        Me.Label90.TabIndex = 373
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(755, 88)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 372
        Me.Label89.Text = "Label89"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Black
        Me.Label83.Enabled = False
        Me.Label83.Location = New System.Drawing.Point(960, 369)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(10, 2)
        Me.Label83.TabIndex = 369
        Me.Label83.Text = "Label59"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(960, 177)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(10, 2)
        Me.Label71.TabIndex = 368
        Me.Label71.Text = "Label59"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Black
        Me.Label82.Enabled = False
        Me.Label82.Location = New System.Drawing.Point(961, 284)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(10, 2)
        Me.Label82.TabIndex = 371
        Me.Label82.Text = "Label59"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(961, 92)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 2)
        Me.Label59.TabIndex = 370
        Me.Label59.Text = "Label59"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Black
        Me.Label88.Enabled = False
        Me.Label88.Location = New System.Drawing.Point(757, 177)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 2)
        Me.Label88.TabIndex = 362
        Me.Label88.Text = "Label60"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(757, 130)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 363
        Me.Label87.Text = "Label60"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(738, 90)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 360
        Me.Label86.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(201, 48)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 361
        Me.Label85.Text = "Label60"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Black
        Me.Label81.Enabled = False
        Me.Label81.Location = New System.Drawing.Point(959, 324)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(10, 2)
        Me.Label81.TabIndex = 366
        Me.Label81.Text = "Label60"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Black
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(959, 132)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(10, 2)
        Me.Label70.TabIndex = 367
        Me.Label70.Text = "Label60"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Black
        Me.Label80.Enabled = False
        Me.Label80.Location = New System.Drawing.Point(960, 239)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(10, 2)
        Me.Label80.TabIndex = 364
        Me.Label80.Text = "Label60"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(960, 47)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 2)
        Me.Label60.TabIndex = 365
        Me.Label60.Text = "Label60"
        '
        'btn_B2BSlave2Master_USI6
        '
        Me.btn_B2BSlave2Master_USI6.Enabled = False
        Me.btn_B2BSlave2Master_USI6.Location = New System.Drawing.Point(989, 334)
        Me.btn_B2BSlave2Master_USI6.Name = "btn_B2BSlave2Master_USI6"
        Me.btn_B2BSlave2Master_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_B2BSlave2Master_USI6.TabIndex = 357
        Me.btn_B2BSlave2Master_USI6.Text = "Slave to Master USI 6"
        Me.btn_B2BSlave2Master_USI6.UseVisualStyleBackColor = True
        '
        'btn_Slave2Master_USI2
        '
        Me.btn_Slave2Master_USI2.Enabled = False
        Me.btn_Slave2Master_USI2.Location = New System.Drawing.Point(989, 143)
        Me.btn_Slave2Master_USI2.Name = "btn_Slave2Master_USI2"
        Me.btn_Slave2Master_USI2.Size = New System.Drawing.Size(130, 25)
        Me.btn_Slave2Master_USI2.TabIndex = 356
        Me.btn_Slave2Master_USI2.Text = "Slave to Master USI 2"
        Me.btn_Slave2Master_USI2.UseVisualStyleBackColor = True
        '
        'btn_B2BSlave2Master_USI5
        '
        Me.btn_B2BSlave2Master_USI5.Enabled = False
        Me.btn_B2BSlave2Master_USI5.Location = New System.Drawing.Point(989, 250)
        Me.btn_B2BSlave2Master_USI5.Name = "btn_B2BSlave2Master_USI5"
        Me.btn_B2BSlave2Master_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_B2BSlave2Master_USI5.TabIndex = 359
        Me.btn_B2BSlave2Master_USI5.Text = "Slave to Master USI 5"
        Me.btn_B2BSlave2Master_USI5.UseVisualStyleBackColor = True
        '
        'btn_Master2Slave_USI1
        '
        Me.btn_Master2Slave_USI1.Enabled = False
        Me.btn_Master2Slave_USI1.Location = New System.Drawing.Point(73, 37)
        Me.btn_Master2Slave_USI1.Name = "btn_Master2Slave_USI1"
        Me.btn_Master2Slave_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_Master2Slave_USI1.TabIndex = 358
        Me.btn_Master2Slave_USI1.Text = "Master to Slave USI 1"
        Me.btn_Master2Slave_USI1.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(968, 352)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 17)
        Me.Label79.TabIndex = 353
        Me.Label79.Text = "Label36"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(968, 160)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 17)
        Me.Label69.TabIndex = 354
        Me.Label69.Text = "Label36"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Black
        Me.Label78.Enabled = False
        Me.Label78.Location = New System.Drawing.Point(969, 267)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(2, 17)
        Me.Label78.TabIndex = 355
        Me.Label78.Text = "Label36"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(969, 75)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 352
        Me.Label61.Text = "Label36"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Black
        Me.Label77.Enabled = False
        Me.Label77.Location = New System.Drawing.Point(968, 352)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(20, 2)
        Me.Label77.TabIndex = 349
        Me.Label77.Text = "Label37"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(968, 160)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 2)
        Me.Label68.TabIndex = 348
        Me.Label68.Text = "Label37"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Black
        Me.Label76.Enabled = False
        Me.Label76.Location = New System.Drawing.Point(969, 267)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(20, 2)
        Me.Label76.TabIndex = 351
        Me.Label76.Text = "Label37"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Black
        Me.Label75.Enabled = False
        Me.Label75.Location = New System.Drawing.Point(968, 324)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(2, 19)
        Me.Label75.TabIndex = 343
        Me.Label75.Text = "Label33"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(969, 75)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 350
        Me.Label62.Text = "Label37"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(968, 132)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 19)
        Me.Label67.TabIndex = 344
        Me.Label67.Text = "Label33"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Black
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(968, 341)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(20, 2)
        Me.Label74.TabIndex = 340
        Me.Label74.Text = "Label34"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Enabled = False
        Me.Label84.Location = New System.Drawing.Point(757, 48)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(2, 129)
        Me.Label84.TabIndex = 347
        Me.Label84.Text = "Label33"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Black
        Me.Label73.Enabled = False
        Me.Label73.Location = New System.Drawing.Point(969, 239)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(2, 19)
        Me.Label73.TabIndex = 346
        Me.Label73.Text = "Label33"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(968, 149)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 2)
        Me.Label66.TabIndex = 339
        Me.Label66.Text = "Label34"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Black
        Me.Label72.Enabled = False
        Me.Label72.Location = New System.Drawing.Point(969, 256)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(20, 2)
        Me.Label72.TabIndex = 341
        Me.Label72.Text = "Label34"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(969, 47)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 345
        Me.Label64.Text = "Label33"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(969, 64)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 342
        Me.Label65.Text = "Label34"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(779, 340)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(159, 13)
        Me.Label145.TabIndex = 329
        Me.Label145.Text = "Board to Board Output Lowword"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(779, 296)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(161, 13)
        Me.Label144.TabIndex = 331
        Me.Label144.Text = "Board to Board Output Highword"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(779, 256)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(159, 13)
        Me.Label143.TabIndex = 330
        Me.Label143.Text = "Board to Board Output Lowword"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(779, 212)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(161, 13)
        Me.Label58.TabIndex = 332
        Me.Label58.Text = "Board to Board Output Highword"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(561, 212)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(82, 13)
        Me.Label101.TabIndex = 314
        Me.Label101.Text = "ADC Multiplexer"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(561, 21)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(82, 13)
        Me.Label100.TabIndex = 316
        Me.Label100.Text = "ADC Multiplexer"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(779, 149)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(158, 13)
        Me.Label142.TabIndex = 318
        Me.Label142.Text = "Highspeed Outputmux Lowword"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(779, 105)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(160, 13)
        Me.Label141.TabIndex = 317
        Me.Label141.Text = "Highspeed Outputmux Highword"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(779, 64)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(158, 13)
        Me.Label140.TabIndex = 315
        Me.Label140.Text = "Highspeed Outputmux Lowword"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(779, 21)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(160, 13)
        Me.Label57.TabIndex = 309
        Me.Label57.Text = "Highspeed Outputmux Highword"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(233, 149)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(96, 13)
        Me.Label138.TabIndex = 311
        Me.Label138.Text = "Highspeed Input D"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(233, 105)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(95, 13)
        Me.Label139.TabIndex = 313
        Me.Label139.Text = "Highspeed Input C"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(233, 64)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(95, 13)
        Me.Label137.TabIndex = 312
        Me.Label137.Text = "Highspeed Input B"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(233, 21)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(95, 13)
        Me.Label56.TabIndex = 310
        Me.Label56.Text = "Highspeed Input A"
        '
        'BtB_SlaveToMasterMuxControl4
        '
        Me.BtB_SlaveToMasterMuxControl4.Location = New System.Drawing.Point(775, 357)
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
        'BtB_SlaveToMasterMuxControl3
        '
        Me.BtB_SlaveToMasterMuxControl3.Location = New System.Drawing.Point(775, 312)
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
        'BtB_SlaveToMasterMuxControl2
        '
        Me.BtB_SlaveToMasterMuxControl2.Location = New System.Drawing.Point(775, 271)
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
        'BtB_ADCSlaveToMasterMuxControl2
        '
        Me.BtB_ADCSlaveToMasterMuxControl2.Location = New System.Drawing.Point(552, 271)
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
        'BtB_ADCSlaveToMasterMuxControl1
        '
        Me.BtB_ADCSlaveToMasterMuxControl1.Location = New System.Drawing.Point(552, 228)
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
        'BtB_SlaveToMasterMuxControl1
        '
        Me.BtB_SlaveToMasterMuxControl1.Location = New System.Drawing.Point(775, 228)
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
        'HighspeedOutputMuxControl4
        '
        Me.HighspeedOutputMuxControl4.Location = New System.Drawing.Point(775, 166)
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
        'HighspeedInputMuxControl4
        '
        Me.HighspeedInputMuxControl4.Location = New System.Drawing.Point(232, 166)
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
        'HighspeedOutputMuxControl3
        '
        Me.HighspeedOutputMuxControl3.Location = New System.Drawing.Point(775, 121)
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
        'HighspeedInputMuxControl3
        '
        Me.HighspeedInputMuxControl3.Location = New System.Drawing.Point(232, 121)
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
        'HighspeedOutputMuxControl2
        '
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(775, 80)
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
        'HighspeedInputMuxControl2
        '
        Me.HighspeedInputMuxControl2.Location = New System.Drawing.Point(232, 80)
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
        'HighSpeedReturnChannelPreMuxOut2
        '
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(552, 80)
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
        'HighSpeedReturnChannelPreMuxOut1
        '
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(552, 37)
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
        'HighspeedOutputMuxControl1
        '
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(775, 37)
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
        'HighspeedInputMuxControl1
        '
        Me.HighspeedInputMuxControl1.Location = New System.Drawing.Point(232, 37)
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
        'TabModuleConfiguration
        '
        Me.TabModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabModuleConfiguration.Controls.Add(Me.btn_PrepareForReset)
        Me.TabModuleConfiguration.Controls.Add(Me.Label178)
        Me.TabModuleConfiguration.Controls.Add(Me.Label179)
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
        Me.TabModuleConfiguration.Size = New System.Drawing.Size(1205, 601)
        Me.TabModuleConfiguration.TabIndex = 4
        Me.TabModuleConfiguration.Text = "Module Configuration"
        '
        'btn_PrepareForReset
        '
        Me.btn_PrepareForReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_PrepareForReset.Location = New System.Drawing.Point(47, 315)
        Me.btn_PrepareForReset.Name = "btn_PrepareForReset"
        Me.btn_PrepareForReset.Size = New System.Drawing.Size(166, 36)
        Me.btn_PrepareForReset.TabIndex = 308
        Me.btn_PrepareForReset.Text = "Prepare for Reset"
        Me.btn_PrepareForReset.UseVisualStyleBackColor = True
        '
        'Label178
        '
        Me.Label178.Location = New System.Drawing.Point(145, 90)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(52, 13)
        Me.Label178.TabIndex = 305
        Me.Label178.Text = "Gain"
        '
        'Label179
        '
        Me.Label179.Location = New System.Drawing.Point(47, 65)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(150, 13)
        Me.Label179.TabIndex = 306
        Me.Label179.Text = "DAC TabName_Calibration"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(47, 90)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 307
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(145, 178)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 304
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(145, 154)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 303
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(145, 106)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 301
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(145, 130)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 302
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(105, 133)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(14, 13)
        Me.Label180.TabIndex = 300
        Me.Label180.Text = "V"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(105, 158)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(14, 13)
        Me.Label181.TabIndex = 299
        Me.Label181.Text = "V"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(105, 183)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(14, 13)
        Me.Label182.TabIndex = 298
        Me.Label182.Text = "V"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(105, 109)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(14, 13)
        Me.Label183.TabIndex = 297
        Me.Label183.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(47, 178)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 296
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(47, 154)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 295
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(47, 106)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 293
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(47, 130)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 294
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frm_SCMIIPortA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1301, 638)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_SCMIIPortA"
        Me.ShowInTaskbar = False
        Me.Text = "Static Current Converter Module Version II PortA"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabPControllerConfiguration.ResumeLayout(False)
        Me.TabPControllerConfiguration.PerformLayout()
        Me.TabHighspeedConfiguartion.ResumeLayout(False)
        Me.TabHighspeedConfiguartion.PerformLayout()
        Me.TabModuleConfiguration.ResumeLayout(False)
        Me.TabModuleConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
