Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Private WithEvents lbl_USIHighSpeedConfiguration_ClassicUSIConnection As System.Windows.Forms.Label
    Private WithEvents btn_StartUSIRescan As System.Windows.Forms.Button
    Private WithEvents Label152 As System.Windows.Forms.Label
    Private WithEvents Label153 As System.Windows.Forms.Label
    Private WithEvents Label154 As System.Windows.Forms.Label
    Private WithEvents Label155 As System.Windows.Forms.Label
    Private WithEvents Label156 As System.Windows.Forms.Label
    Private WithEvents Label157 As System.Windows.Forms.Label
    Private WithEvents Label158 As System.Windows.Forms.Label
    Private WithEvents Label159 As System.Windows.Forms.Label
    Private WithEvents Label160 As System.Windows.Forms.Label
    Private WithEvents Label161 As System.Windows.Forms.Label
    Private WithEvents Label162 As System.Windows.Forms.Label
    Private WithEvents Label163 As System.Windows.Forms.Label
    Private WithEvents btn_SendingHS_B2B_Master2Slave_USI6 As System.Windows.Forms.Button
    Private WithEvents btn_SendingHS_B2B_Master2Slave_USI5 As System.Windows.Forms.Button
    Private WithEvents Label164 As System.Windows.Forms.Label
    Private WithEvents Label165 As System.Windows.Forms.Label
    Private WithEvents Label166 As System.Windows.Forms.Label
    Private WithEvents Label167 As System.Windows.Forms.Label
    Private WithEvents Label168 As System.Windows.Forms.Label
    Private WithEvents Label169 As System.Windows.Forms.Label
    Private WithEvents Label170 As System.Windows.Forms.Label
    Private WithEvents Label171 As System.Windows.Forms.Label
    Private WithEvents Label176 As System.Windows.Forms.Label
    Private WithEvents btn_SendingHS_USI1 As System.Windows.Forms.Button
    Private WithEvents Label105 As System.Windows.Forms.Label
    Private WithEvents Label92 As System.Windows.Forms.Label
    Private WithEvents Label93 As System.Windows.Forms.Label
    Private WithEvents Label94 As System.Windows.Forms.Label
    Private WithEvents Label95 As System.Windows.Forms.Label
    Private WithEvents Label96 As System.Windows.Forms.Label
    Private WithEvents Label97 As System.Windows.Forms.Label
    Private WithEvents Label98 As System.Windows.Forms.Label
    Private WithEvents Label99 As System.Windows.Forms.Label
    Private WithEvents Label91 As System.Windows.Forms.Label
    Private WithEvents Label90 As System.Windows.Forms.Label
    Private WithEvents Label89 As System.Windows.Forms.Label
    Private WithEvents Label83 As System.Windows.Forms.Label
    Private WithEvents Label71 As System.Windows.Forms.Label
    Private WithEvents Label82 As System.Windows.Forms.Label
    Private WithEvents Label59 As System.Windows.Forms.Label
    Private WithEvents Label88 As System.Windows.Forms.Label
    Private WithEvents Label87 As System.Windows.Forms.Label
    Private WithEvents Label86 As System.Windows.Forms.Label
    Private WithEvents Label81 As System.Windows.Forms.Label
    Private WithEvents Label70 As System.Windows.Forms.Label
    Private WithEvents Label80 As System.Windows.Forms.Label
    Private WithEvents Label60 As System.Windows.Forms.Label
    Private WithEvents btn_SendingHS_B2B_Slave2Master_USI6 As System.Windows.Forms.Button
    Private WithEvents btn_SendingHS_USI2 As System.Windows.Forms.Button
    Private WithEvents btn_SendingHS_B2B_Slave2Master_USI5 As System.Windows.Forms.Button
    Private WithEvents Label79 As System.Windows.Forms.Label
    Private WithEvents Label69 As System.Windows.Forms.Label
    Private WithEvents Label78 As System.Windows.Forms.Label
    Private WithEvents Label61 As System.Windows.Forms.Label
    Private WithEvents Label77 As System.Windows.Forms.Label
    Private WithEvents Label68 As System.Windows.Forms.Label
    Private WithEvents Label76 As System.Windows.Forms.Label
    Private WithEvents Label75 As System.Windows.Forms.Label
    Private WithEvents Label62 As System.Windows.Forms.Label
    Private WithEvents Label67 As System.Windows.Forms.Label
    Private WithEvents Label74 As System.Windows.Forms.Label
    Private WithEvents Label84 As System.Windows.Forms.Label
    Private WithEvents Label73 As System.Windows.Forms.Label
    Private WithEvents Label66 As System.Windows.Forms.Label
    Private WithEvents Label72 As System.Windows.Forms.Label
    Private WithEvents Label64 As System.Windows.Forms.Label
    Private WithEvents Label65 As System.Windows.Forms.Label
    Private WithEvents Label101 As System.Windows.Forms.Label
    Private WithEvents Label100 As System.Windows.Forms.Label
    Private WithEvents Label142 As System.Windows.Forms.Label
    Private WithEvents Label141 As System.Windows.Forms.Label
    Private WithEvents Label140 As System.Windows.Forms.Label
    Private WithEvents Label57 As System.Windows.Forms.Label
    Private WithEvents Label138 As System.Windows.Forms.Label
    Private WithEvents Label139 As System.Windows.Forms.Label
    Private WithEvents Label137 As System.Windows.Forms.Label
    Private WithEvents Label56 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.Label106.Text = "Below is defined which intenal data should " & vbCrLf & "be connected to which outgoing HighSpeed " & vbCrLf & ChrW(&H200B) & ChrW(&H200B) & "channel (USI Slave 1 or 2). "
        Me.Label104.BackColor = System.Drawing.Color.Black
        Me.Label104.Enabled = False
        Me.Label104.Location = New System.Drawing.Point(209, 258)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(35, 2)
        Me.Label104.TabIndex = 554
        Me.Label104.Text = "Label60"
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(209, 174)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 553
        Me.Label103.Text = "Label60"
        Me.Label102.BackColor = System.Drawing.Color.Black
        Me.Label102.Enabled = False
        Me.Label102.Location = New System.Drawing.Point(209, 210)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(35, 2)
        Me.Label102.TabIndex = 552
        Me.Label102.Text = "Label60"
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(209, 130)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 551
        Me.Label85.Text = "Label60"
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(22, 65)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 550
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & ChrW(&H200B) & ChrW(&H200B) & "data" & vbCrLf & "should be connected to which internal HighSpeed " & vbCrLf & ChrW(&H200B) & ChrW(&H200B) & "channel (A-D). "
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.AutoSize = True
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Location = New System.Drawing.Point(3, 23)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Name = "lbl_USIHighSpeedConfiguration_ClassicUSIConnection"
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Size = New System.Drawing.Size(456, 25)
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.TabIndex = 517
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection.Text = "Classic USI connection lower row (Slaves)"
        Me.btn_StartUSIRescan.Location = New System.Drawing.Point(1012, 529)
        Me.btn_StartUSIRescan.Name = "btn_StartUSIRescan"
        Me.btn_StartUSIRescan.Size = New System.Drawing.Size(177, 54)
        Me.btn_StartUSIRescan.TabIndex = 429
        Me.btn_StartUSIRescan.Text = "Start USI rescan on SCM"
        Me.btn_StartUSIRescan.UseVisualStyleBackColor = True
        Me.Label152.BackColor = System.Drawing.Color.Black
        Me.Label152.Enabled = False
        Me.Label152.Location = New System.Drawing.Point(809, 124)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(40, 2)
        Me.Label152.TabIndex = 428
        Me.Label152.Text = "Label60"
        Me.Label153.BackColor = System.Drawing.Color.Black
        Me.Label153.Enabled = False
        Me.Label153.Location = New System.Drawing.Point(827, 122)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(6, 6)
        Me.Label153.TabIndex = 427
        Me.Label153.Text = "Label153"
        Me.Label154.BackColor = System.Drawing.Color.Black
        Me.Label154.Enabled = False
        Me.Label154.Location = New System.Drawing.Point(827, 206)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(6, 6)
        Me.Label154.TabIndex = 426
        Me.Label154.Text = "Label154"
        Me.Label155.BackColor = System.Drawing.Color.Black
        Me.Label155.Enabled = False
        Me.Label155.Location = New System.Drawing.Point(827, 166)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(6, 6)
        Me.Label155.TabIndex = 425
        Me.Label155.Text = "Label155"
        Me.Label156.BackColor = System.Drawing.Color.Black
        Me.Label156.Enabled = False
        Me.Label156.Location = New System.Drawing.Point(829, 255)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(20, 2)
        Me.Label156.TabIndex = 424
        Me.Label156.Text = "Label60"
        Me.Label157.BackColor = System.Drawing.Color.Black
        Me.Label157.Enabled = False
        Me.Label157.Location = New System.Drawing.Point(829, 208)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(20, 2)
        Me.Label157.TabIndex = 422
        Me.Label157.Text = "Label60"
        Me.Label158.BackColor = System.Drawing.Color.Black
        Me.Label158.Enabled = False
        Me.Label158.Location = New System.Drawing.Point(810, 168)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(40, 2)
        Me.Label158.TabIndex = 423
        Me.Label158.Text = "Label60"
        Me.Label159.BackColor = System.Drawing.Color.Black
        Me.Label159.Enabled = False
        Me.Label159.Location = New System.Drawing.Point(829, 125)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(2, 130)
        Me.Label159.TabIndex = 421
        Me.Label159.Text = "Label33"
        Me.Label160.BackColor = System.Drawing.Color.Black
        Me.Label160.Enabled = False
        Me.Label160.Location = New System.Drawing.Point(1032, 255)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(10, 2)
        Me.Label160.TabIndex = 419
        Me.Label160.Text = "Label59"
        Me.Label161.BackColor = System.Drawing.Color.Black
        Me.Label161.Enabled = False
        Me.Label161.Location = New System.Drawing.Point(1033, 170)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(10, 2)
        Me.Label161.TabIndex = 420
        Me.Label161.Text = "Label59"
        Me.Label162.BackColor = System.Drawing.Color.Black
        Me.Label162.Enabled = False
        Me.Label162.Location = New System.Drawing.Point(1031, 210)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(10, 2)
        Me.Label162.TabIndex = 418
        Me.Label162.Text = "Label60"
        Me.Label163.BackColor = System.Drawing.Color.Black
        Me.Label163.Enabled = False
        Me.Label163.Location = New System.Drawing.Point(1032, 125)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(10, 2)
        Me.Label163.TabIndex = 417
        Me.Label163.Text = "Label60"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Location = New System.Drawing.Point(1061, 220)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Name = "btn_SendingHS_B2B_Master2Slave_USI6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Master2Slave_USI6.TabIndex = 415
        Me.btn_SendingHS_B2B_Master2Slave_USI6.Text = "Master to Slave USI 6"
        Me.btn_SendingHS_B2B_Master2Slave_USI6.UseVisualStyleBackColor = True
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Location = New System.Drawing.Point(1061, 136)
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Name = "btn_SendingHS_B2B_Master2Slave_USI5"
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Master2Slave_USI5.TabIndex = 416
        Me.btn_SendingHS_B2B_Master2Slave_USI5.Text = "Master to Slave USI 5"
        Me.btn_SendingHS_B2B_Master2Slave_USI5.UseVisualStyleBackColor = True
        Me.Label164.BackColor = System.Drawing.Color.Black
        Me.Label164.Enabled = False
        Me.Label164.Location = New System.Drawing.Point(1040, 238)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(2, 17)
        Me.Label164.TabIndex = 413
        Me.Label164.Text = "Label36"
        Me.Label165.BackColor = System.Drawing.Color.Black
        Me.Label165.Enabled = False
        Me.Label165.Location = New System.Drawing.Point(1041, 153)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(2, 17)
        Me.Label165.TabIndex = 414
        Me.Label165.Text = "Label36"
        Me.Label166.BackColor = System.Drawing.Color.Black
        Me.Label166.Enabled = False
        Me.Label166.Location = New System.Drawing.Point(1040, 238)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(20, 2)
        Me.Label166.TabIndex = 411
        Me.Label166.Text = "Label37"
        Me.Label167.BackColor = System.Drawing.Color.Black
        Me.Label167.Enabled = False
        Me.Label167.Location = New System.Drawing.Point(1041, 153)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(20, 2)
        Me.Label167.TabIndex = 412
        Me.Label167.Text = "Label37"
        Me.Label168.BackColor = System.Drawing.Color.Black
        Me.Label168.Enabled = False
        Me.Label168.Location = New System.Drawing.Point(1040, 210)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(2, 19)
        Me.Label168.TabIndex = 409
        Me.Label168.Text = "Label33"
        Me.Label169.BackColor = System.Drawing.Color.Black
        Me.Label169.Enabled = False
        Me.Label169.Location = New System.Drawing.Point(1040, 227)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(20, 2)
        Me.Label169.TabIndex = 407
        Me.Label169.Text = "Label34"
        Me.Label170.BackColor = System.Drawing.Color.Black
        Me.Label170.Enabled = False
        Me.Label170.Location = New System.Drawing.Point(1041, 125)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(2, 19)
        Me.Label170.TabIndex = 410
        Me.Label170.Text = "Label33"
        Me.Label171.BackColor = System.Drawing.Color.Black
        Me.Label171.Enabled = False
        Me.Label171.Location = New System.Drawing.Point(1041, 142)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(20, 2)
        Me.Label171.TabIndex = 408
        Me.Label171.Text = "Label34"
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(633, 98)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(82, 13)
        Me.Label176.TabIndex = 396
        Me.Label176.Text = "ADC Multiplexer"
        Me.btn_SendingHS_USI1.Enabled = False
        Me.btn_SendingHS_USI1.Location = New System.Drawing.Point(462, 387)
        Me.btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
        Me.btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI1.TabIndex = 390
        Me.btn_SendingHS_USI1.Text = "Slave USI 1"
        Me.btn_SendingHS_USI1.UseVisualStyleBackColor = True
        Me.Label105.BackColor = System.Drawing.Color.Black
        Me.Label105.Enabled = False
        Me.Label105.Location = New System.Drawing.Point(809, 362)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(40, 2)
        Me.Label105.TabIndex = 389
        Me.Label105.Text = "Label60"
        Me.Label92.BackColor = System.Drawing.Color.Black
        Me.Label92.Enabled = False
        Me.Label92.Location = New System.Drawing.Point(826, 360)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(6, 6)
        Me.Label92.TabIndex = 382
        Me.Label92.Text = "Label92"
        Me.Label93.BackColor = System.Drawing.Color.Black
        Me.Label93.Enabled = False
        Me.Label93.Location = New System.Drawing.Point(827, 444)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(6, 6)
        Me.Label93.TabIndex = 381
        Me.Label93.Text = "Label93"
        Me.Label94.BackColor = System.Drawing.Color.Black
        Me.Label94.Enabled = False
        Me.Label94.Location = New System.Drawing.Point(827, 404)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(6, 6)
        Me.Label94.TabIndex = 380
        Me.Label94.Text = "Label94"
        Me.Label95.BackColor = System.Drawing.Color.Black
        Me.Label95.Enabled = False
        Me.Label95.Location = New System.Drawing.Point(828, 493)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(20, 2)
        Me.Label95.TabIndex = 379
        Me.Label95.Text = "Label60"
        Me.Label96.BackColor = System.Drawing.Color.Black
        Me.Label96.Enabled = False
        Me.Label96.Location = New System.Drawing.Point(828, 446)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 2)
        Me.Label96.TabIndex = 376
        Me.Label96.Text = "Label60"
        Me.Label97.BackColor = System.Drawing.Color.Black
        Me.Label97.Enabled = False
        Me.Label97.Location = New System.Drawing.Point(809, 406)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(40, 2)
        Me.Label97.TabIndex = 377
        Me.Label97.Text = "Label60"
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(210, 376)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 378
        Me.Label98.Text = "Label60"
        Me.Label99.BackColor = System.Drawing.Color.Black
        Me.Label99.Enabled = False
        Me.Label99.Location = New System.Drawing.Point(829, 363)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(2, 130)
        Me.Label99.TabIndex = 375
        Me.Label99.Text = "Label33"
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(228, 374)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 374
        Me.Label91.Text = "Label91"
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(228, 458)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(6, 6)
        Me.Label90.TabIndex = 373
        Me.Label90.Text = "Label90"
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(228, 418)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 372
        Me.Label89.Text = "Label89"
        Me.Label83.BackColor = System.Drawing.Color.Black
        Me.Label83.Enabled = False
        Me.Label83.Location = New System.Drawing.Point(1032, 493)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(10, 2)
        Me.Label83.TabIndex = 369
        Me.Label83.Text = "Label59"
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(433, 507)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(10, 2)
        Me.Label71.TabIndex = 368
        Me.Label71.Text = "Label59"
        Me.Label82.BackColor = System.Drawing.Color.Black
        Me.Label82.Enabled = False
        Me.Label82.Location = New System.Drawing.Point(1033, 408)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(10, 2)
        Me.Label82.TabIndex = 371
        Me.Label82.Text = "Label59"
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(434, 422)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 2)
        Me.Label59.TabIndex = 370
        Me.Label59.Text = "Label59"
        Me.Label88.BackColor = System.Drawing.Color.Black
        Me.Label88.Enabled = False
        Me.Label88.Location = New System.Drawing.Point(230, 507)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 2)
        Me.Label88.TabIndex = 362
        Me.Label88.Text = "Label60"
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(230, 460)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 363
        Me.Label87.Text = "Label60"
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(211, 420)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 360
        Me.Label86.Text = "Label60"
        Me.Label81.BackColor = System.Drawing.Color.Black
        Me.Label81.Enabled = False
        Me.Label81.Location = New System.Drawing.Point(1031, 448)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(10, 2)
        Me.Label81.TabIndex = 366
        Me.Label81.Text = "Label60"
        Me.Label70.BackColor = System.Drawing.Color.Black
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(432, 462)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(10, 2)
        Me.Label70.TabIndex = 367
        Me.Label70.Text = "Label60"
        Me.Label80.BackColor = System.Drawing.Color.Black
        Me.Label80.Enabled = False
        Me.Label80.Location = New System.Drawing.Point(1032, 363)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(10, 2)
        Me.Label80.TabIndex = 364
        Me.Label80.Text = "Label60"
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(433, 377)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 2)
        Me.Label60.TabIndex = 365
        Me.Label60.Text = "Label60"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Location = New System.Drawing.Point(1061, 458)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Name = "btn_SendingHS_B2B_Slave2Master_USI6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI6.TabIndex = 357
        Me.btn_SendingHS_B2B_Slave2Master_USI6.Text = "Slave to Master USI 6"
        Me.btn_SendingHS_B2B_Slave2Master_USI6.UseVisualStyleBackColor = True
        Me.btn_SendingHS_USI2.Enabled = False
        Me.btn_SendingHS_USI2.Location = New System.Drawing.Point(462, 473)
        Me.btn_SendingHS_USI2.Name = "btn_SendingHS_USI2"
        Me.btn_SendingHS_USI2.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI2.TabIndex = 356
        Me.btn_SendingHS_USI2.Text = "Slave USI 2"
        Me.btn_SendingHS_USI2.UseVisualStyleBackColor = True
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Enabled = False
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Location = New System.Drawing.Point(1061, 374)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Name = "btn_SendingHS_B2B_Slave2Master_USI5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_B2B_Slave2Master_USI5.TabIndex = 359
        Me.btn_SendingHS_B2B_Slave2Master_USI5.Text = "Slave to Master USI 5"
        Me.btn_SendingHS_B2B_Slave2Master_USI5.UseVisualStyleBackColor = True
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(1040, 476)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 17)
        Me.Label79.TabIndex = 353
        Me.Label79.Text = "Label36"
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(441, 490)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 17)
        Me.Label69.TabIndex = 354
        Me.Label69.Text = "Label36"
        Me.Label78.BackColor = System.Drawing.Color.Black
        Me.Label78.Enabled = False
        Me.Label78.Location = New System.Drawing.Point(1041, 391)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(2, 17)
        Me.Label78.TabIndex = 355
        Me.Label78.Text = "Label36"
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(442, 405)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 352
        Me.Label61.Text = "Label36"
        Me.Label77.BackColor = System.Drawing.Color.Black
        Me.Label77.Enabled = False
        Me.Label77.Location = New System.Drawing.Point(1040, 476)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(20, 2)
        Me.Label77.TabIndex = 349
        Me.Label77.Text = "Label37"
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(441, 490)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 2)
        Me.Label68.TabIndex = 348
        Me.Label68.Text = "Label37"
        Me.Label76.BackColor = System.Drawing.Color.Black
        Me.Label76.Enabled = False
        Me.Label76.Location = New System.Drawing.Point(1041, 391)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(20, 2)
        Me.Label76.TabIndex = 351
        Me.Label76.Text = "Label37"
        Me.Label75.BackColor = System.Drawing.Color.Black
        Me.Label75.Enabled = False
        Me.Label75.Location = New System.Drawing.Point(1040, 448)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(2, 19)
        Me.Label75.TabIndex = 343
        Me.Label75.Text = "Label33"
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(442, 405)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 350
        Me.Label62.Text = "Label37"
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(441, 462)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 19)
        Me.Label67.TabIndex = 344
        Me.Label67.Text = "Label33"
        Me.Label74.BackColor = System.Drawing.Color.Black
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(1040, 465)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(20, 2)
        Me.Label74.TabIndex = 340
        Me.Label74.Text = "Label34"
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Enabled = False
        Me.Label84.Location = New System.Drawing.Point(230, 378)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(2, 129)
        Me.Label84.TabIndex = 347
        Me.Label84.Text = "Label33"
        Me.Label73.BackColor = System.Drawing.Color.Black
        Me.Label73.Enabled = False
        Me.Label73.Location = New System.Drawing.Point(1041, 363)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(2, 19)
        Me.Label73.TabIndex = 346
        Me.Label73.Text = "Label33"
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(441, 479)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 2)
        Me.Label66.TabIndex = 339
        Me.Label66.Text = "Label34"
        Me.Label72.BackColor = System.Drawing.Color.Black
        Me.Label72.Enabled = False
        Me.Label72.Location = New System.Drawing.Point(1041, 380)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(20, 2)
        Me.Label72.TabIndex = 341
        Me.Label72.Text = "Label34"
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(442, 377)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 345
        Me.Label64.Text = "Label33"
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(442, 394)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 342
        Me.Label65.Text = "Label34"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(633, 336)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(82, 13)
        Me.Label101.TabIndex = 314
        Me.Label101.Text = "ADC Multiplexer"
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(34, 351)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(82, 13)
        Me.Label100.TabIndex = 316
        Me.Label100.Text = "ADC Multiplexer"
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(252, 479)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(158, 13)
        Me.Label142.TabIndex = 318
        Me.Label142.Text = "Highspeed Outputmux Lowword"
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(252, 435)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(160, 13)
        Me.Label141.TabIndex = 317
        Me.Label141.Text = "Highspeed Outputmux Highword"
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(252, 394)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(158, 13)
        Me.Label140.TabIndex = 315
        Me.Label140.Text = "Highspeed Outputmux Lowword"
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(252, 351)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(160, 13)
        Me.Label57.TabIndex = 309
        Me.Label57.Text = "Highspeed Outputmux Highword"
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(243, 252)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(96, 13)
        Me.Label138.TabIndex = 311
        Me.Label138.Text = "Highspeed Input D"
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(243, 204)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(95, 13)
        Me.Label139.TabIndex = 313
        Me.Label139.Text = "Highspeed Input C"
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(243, 170)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(95, 13)
        Me.Label137.TabIndex = 312
        Me.Label137.Text = "Highspeed Input B"
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(243, 124)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(95, 13)
        Me.Label56.TabIndex = 310
        Me.Label56.Text = "Highspeed Input A"
        Me.BtB_MasterToSlaveMuxControl4.Location = New System.Drawing.Point(847, 243)
        Me.BtB_MasterToSlaveMuxControl4.Name = "BtB_MasterToSlaveMuxControl4"
        Me.BtB_MasterToSlaveMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl4.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl4.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl4.TabIndex = 404
        Me.BtB_MasterToSlaveMuxControl3.Location = New System.Drawing.Point(847, 198)
        Me.BtB_MasterToSlaveMuxControl3.Name = "BtB_MasterToSlaveMuxControl3"
        Me.BtB_MasterToSlaveMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl3.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl3.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl3.TabIndex = 405
        Me.BtB_MasterToSlaveMuxControl2.Location = New System.Drawing.Point(847, 157)
        Me.BtB_MasterToSlaveMuxControl2.Name = "BtB_MasterToSlaveMuxControl2"
        Me.BtB_MasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl2.TabIndex = 406
        Me.BtB_ADCMasterToSlaveMuxControl2.Location = New System.Drawing.Point(624, 157)
        Me.BtB_ADCMasterToSlaveMuxControl2.Name = "BtB_ADCMasterToSlaveMuxControl2"
        Me.BtB_ADCMasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl2.TabIndex = 403
        Me.BtB_ADCMasterToSlaveMuxControl1.Location = New System.Drawing.Point(624, 114)
        Me.BtB_ADCMasterToSlaveMuxControl1.Name = "BtB_ADCMasterToSlaveMuxControl1"
        Me.BtB_ADCMasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl1.TabIndex = 401
        Me.BtB_MasterToSlaveMuxControl1.Location = New System.Drawing.Point(847, 114)
        Me.BtB_MasterToSlaveMuxControl1.Name = "BtB_MasterToSlaveMuxControl1"
        Me.BtB_MasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl1.TabIndex = 402
        Me.BtB_SlaveToMasterMuxControl4.Location = New System.Drawing.Point(847, 481)
        Me.BtB_SlaveToMasterMuxControl4.Name = "BtB_SlaveToMasterMuxControl4"
        Me.BtB_SlaveToMasterMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl4.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl4.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl4.TabIndex = 336
        Me.BtB_SlaveToMasterMuxControl3.Location = New System.Drawing.Point(847, 436)
        Me.BtB_SlaveToMasterMuxControl3.Name = "BtB_SlaveToMasterMuxControl3"
        Me.BtB_SlaveToMasterMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl3.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl3.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl3.TabIndex = 337
        Me.BtB_SlaveToMasterMuxControl2.Location = New System.Drawing.Point(847, 395)
        Me.BtB_SlaveToMasterMuxControl2.Name = "BtB_SlaveToMasterMuxControl2"
        Me.BtB_SlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl2.TabIndex = 338
        Me.BtB_ADCSlaveToMasterMuxControl2.Location = New System.Drawing.Point(624, 395)
        Me.BtB_ADCSlaveToMasterMuxControl2.Name = "BtB_ADCSlaveToMasterMuxControl2"
        Me.BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl2.TabIndex = 335
        Me.BtB_ADCSlaveToMasterMuxControl1.Location = New System.Drawing.Point(624, 352)
        Me.BtB_ADCSlaveToMasterMuxControl1.Name = "BtB_ADCSlaveToMasterMuxControl1"
        Me.BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl1.TabIndex = 333
        Me.BtB_SlaveToMasterMuxControl1.Location = New System.Drawing.Point(847, 352)
        Me.BtB_SlaveToMasterMuxControl1.Name = "BtB_SlaveToMasterMuxControl1"
        Me.BtB_SlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl1.TabIndex = 334
        Me.HighspeedOutputMuxControl4.Location = New System.Drawing.Point(248, 496)
        Me.HighspeedOutputMuxControl4.Name = "HighspeedOutputMuxControl4"
        Me.HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl4.TabIndex = 324
        Me.HighspeedInputMuxControl4.Location = New System.Drawing.Point(25, 244)
        Me.HighspeedInputMuxControl4.Name = "HighspeedInputMuxControl4"
        Me.HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl4.TabIndex = 323
        Me.HighspeedOutputMuxControl3.Location = New System.Drawing.Point(248, 451)
        Me.HighspeedOutputMuxControl3.Name = "HighspeedOutputMuxControl3"
        Me.HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl3.TabIndex = 325
        Me.HighspeedInputMuxControl3.Location = New System.Drawing.Point(25, 199)
        Me.HighspeedInputMuxControl3.Name = "HighspeedInputMuxControl3"
        Me.HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl3.TabIndex = 326
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(248, 410)
        Me.HighspeedOutputMuxControl2.Name = "HighspeedOutputMuxControl2"
        Me.HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl2.TabIndex = 327
        Me.HighspeedInputMuxControl2.Location = New System.Drawing.Point(25, 158)
        Me.HighspeedInputMuxControl2.Name = "HighspeedInputMuxControl2"
        Me.HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl2.TabIndex = 328
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(25, 410)
        Me.HighSpeedReturnChannelPreMuxOut2.Name = "HighSpeedReturnChannelPreMuxOut2"
        Me.HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut2.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut2.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut2.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut2.TabIndex = 321
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(25, 367)
        Me.HighSpeedReturnChannelPreMuxOut1.Name = "HighSpeedReturnChannelPreMuxOut1"
        Me.HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut1.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut1.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut1.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut1.TabIndex = 322
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(248, 367)
    End Sub

End Class
End Namespace
