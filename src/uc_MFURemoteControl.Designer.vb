Namespace Power_Config_Advanced
Partial Class uc_MFURemoteControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2 = New System.Windows.Forms.Label()
        Me.lbl_SpecialFeatureDescription = New System.Windows.Forms.Label()
        Me.lbl_SpecialFeatures = New System.Windows.Forms.Label()
        Me.lbl_SetValues = New System.Windows.Forms.Label()
        Me.lbl_Miscellaneous = New System.Windows.Forms.Label()
        Me.lbl_ActValueB_FSP021_Headline = New System.Windows.Forms.Label()
        Me.lbl_ActValueA_FSP020_Headline = New System.Windows.Forms.Label()
        Me.lbl_Controler_1_SetValue = New System.Windows.Forms.Label()
        Me.lbl_ControllerStatusDivider = New System.Windows.Forms.Label()
        Me.lbl_ControllerStatus = New System.Windows.Forms.Label()
        Me.lbl_TriplineStatus = New System.Windows.Forms.Label()
        Me.lbl_PSUCommandButtons = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_V5_OutputActive = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_ControllerEnable = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_2_V5_Active = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_1_V5_Active = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_PWM_DriveMuxOut = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_2_PWM_Drive = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_1_PWM_Drive = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_DegaussingActive = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_2_P2_PartActive = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_1_P2_PartActive = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_2_I_PartDisable = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_Contr_1_I_PartDisable = New System.Windows.Forms.Label()
        Me.lbl_RightMouseClickPossible = New System.Windows.Forms.Label()
        Me.btn_PrepareModuleForReset = New System.Windows.Forms.Button()
        Me.lbl_Controller_1_SetValue = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlCommandOut = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline10 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline05 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline09 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline04 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline08 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline03 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline07 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline02 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline06 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlUSITripline01 = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlParameters = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlModulesReady = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlWarnings = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlErrors = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlControllerEnable = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlCheckSum = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlNoInterlocks = New System.Windows.Forms.Label()
        Me.tbo_SetValue_PhysicalQuantity_D = New System.Windows.Forms.TextBox()
        Me.tbo_SetValue_PhysicalQuantity_C = New System.Windows.Forms.TextBox()
        Me.tbo_SetValue_PhysicalQuantity_B = New System.Windows.Forms.TextBox()
        Me.tbo_SetValue_PhysicalQuantity_A = New System.Windows.Forms.TextBox()
        Me.lbl_RemoteControlRemoteLocalPSUStatus = New System.Windows.Forms.Label()
        Me.lbl_RemoteControlDisplayPSUStatus = New System.Windows.Forms.Label()
        Me.lbl_ActValueB_FSP021 = New System.Windows.Forms.Label()
        Me.lbl_ActValueA_FSP020 = New System.Windows.Forms.Label()
        Me.chk_PSURemoteControlViaPCAAndUSB = New System.Windows.Forms.CheckBox()
        Me.btn_RemoteControlSetAndSendSetValueD = New System.Windows.Forms.Button()
        Me.tbo_RemoteControlSetValue_D = New System.Windows.Forms.TextBox()
        Me.btn_RemoteControlSetAndSendSetValueC = New System.Windows.Forms.Button()
        Me.tbo_RemoteControlSetValue_C = New System.Windows.Forms.TextBox()
        Me.lb_RemoteControl_InterlockList = New System.Windows.Forms.ListBox()
        Me.btn_RemoteControlSetAndSendSetValueB = New System.Windows.Forms.Button()
        Me.btn_RemoteControlSetAndSendSetValueA = New System.Windows.Forms.Button()
        Me.tbo_RemoteControlSetValue_A = New System.Windows.Forms.TextBox()
        Me.tbo_RemoteControlSetValue_B = New System.Windows.Forms.TextBox()
        Me.btn_RemoteControlPSU_RESET = New System.Windows.Forms.Button()
        Me.btn_RemoteControlPSU_OFF = New System.Windows.Forms.Button()
        Me.btn_RemoteControlPSU_ON = New System.Windows.Forms.Button()
        Me.lbl_RemoteControl_RectSetValueA = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectActualValueA = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectActualValueB = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectMisc = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectControllerStatus = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectSpecialFeatures = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectPSUCommands = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectSetValues = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_RectTripLineStatus = New System.Windows.Forms.Label()
        Me.Timer1s = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_RemoteControl_CurrentEqual = New System.Windows.Forms.Label()
        Me.lbl_RemoteControl_CurrentEqualSwitchOut = New System.Windows.Forms.Label()
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_RemoteControl_SlopeLimiterEnable_C2
        '
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Location = New System.Drawing.Point(383, 491)
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Name = "lbl_RemoteControl_SlopeLimiterEnable_C2"
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.TabIndex = 592
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Text = "Slope limiter C2 enable"
        Me.lbl_RemoteControl_SlopeLimiterEnable_C2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_SpecialFeatureDescription
        '
        Me.lbl_SpecialFeatureDescription.AutoSize = True
        Me.lbl_SpecialFeatureDescription.Location = New System.Drawing.Point(868, 527)
        Me.lbl_SpecialFeatureDescription.Name = "lbl_SpecialFeatureDescription"
        Me.lbl_SpecialFeatureDescription.Size = New System.Drawing.Size(144, 26)
        Me.lbl_SpecialFeatureDescription.TabIndex = 603
        Me.lbl_SpecialFeatureDescription.Text = "This feature is for the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SCM and PSM modules only."
        '
        'lbl_SpecialFeatures
        '
        Me.lbl_SpecialFeatures.AutoSize = True
        Me.lbl_SpecialFeatures.Location = New System.Drawing.Point(868, 402)
        Me.lbl_SpecialFeatures.Name = "lbl_SpecialFeatures"
        Me.lbl_SpecialFeatures.Size = New System.Drawing.Size(83, 13)
        Me.lbl_SpecialFeatures.TabIndex = 602
        Me.lbl_SpecialFeatures.Text = "Special features"
        '
        'lbl_SetValues
        '
        Me.lbl_SetValues.AutoSize = True
        Me.lbl_SetValues.Location = New System.Drawing.Point(536, 402)
        Me.lbl_SetValues.Name = "lbl_SetValues"
        Me.lbl_SetValues.Size = New System.Drawing.Size(57, 13)
        Me.lbl_SetValues.TabIndex = 601
        Me.lbl_SetValues.Text = "Set values"
        '
        'lbl_Miscellaneous
        '
        Me.lbl_Miscellaneous.AutoSize = True
        Me.lbl_Miscellaneous.Location = New System.Drawing.Point(9, 183)
        Me.lbl_Miscellaneous.Name = "lbl_Miscellaneous"
        Me.lbl_Miscellaneous.Size = New System.Drawing.Size(74, 13)
        Me.lbl_Miscellaneous.TabIndex = 600
        Me.lbl_Miscellaneous.Text = "Miscellaneous"
        '
        'lbl_ActValueB_FSP021_Headline
        '
        Me.lbl_ActValueB_FSP021_Headline.AutoSize = True
        Me.lbl_ActValueB_FSP021_Headline.Location = New System.Drawing.Point(9, 124)
        Me.lbl_ActValueB_FSP021_Headline.Name = "lbl_ActValueB_FSP021_Headline"
        Me.lbl_ActValueB_FSP021_Headline.Size = New System.Drawing.Size(123, 13)
        Me.lbl_ActValueB_FSP021_Headline.TabIndex = 599
        Me.lbl_ActValueB_FSP021_Headline.Text = "Actual value B (FSP021)"
        '
        'lbl_ActValueA_FSP020_Headline
        '
        Me.lbl_ActValueA_FSP020_Headline.AutoSize = True
        Me.lbl_ActValueA_FSP020_Headline.Location = New System.Drawing.Point(9, 65)
        Me.lbl_ActValueA_FSP020_Headline.Name = "lbl_ActValueA_FSP020_Headline"
        Me.lbl_ActValueA_FSP020_Headline.Size = New System.Drawing.Size(123, 13)
        Me.lbl_ActValueA_FSP020_Headline.TabIndex = 598
        Me.lbl_ActValueA_FSP020_Headline.Text = "Actual value A (FSP020)"
        '
        'lbl_Controler_1_SetValue
        '
        Me.lbl_Controler_1_SetValue.AutoSize = True
        Me.lbl_Controler_1_SetValue.Location = New System.Drawing.Point(9, 5)
        Me.lbl_Controler_1_SetValue.Name = "lbl_Controler_1_SetValue"
        Me.lbl_Controler_1_SetValue.Size = New System.Drawing.Size(109, 13)
        Me.lbl_Controler_1_SetValue.TabIndex = 597
        Me.lbl_Controler_1_SetValue.Text = "Controller 1 set value "
        '
        'lbl_ControllerStatusDivider
        '
        Me.lbl_ControllerStatusDivider.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerStatusDivider.Enabled = False
        Me.lbl_ControllerStatusDivider.Location = New System.Drawing.Point(243, 535)
        Me.lbl_ControllerStatusDivider.Name = "lbl_ControllerStatusDivider"
        Me.lbl_ControllerStatusDivider.Size = New System.Drawing.Size(275, 1)
        Me.lbl_ControllerStatusDivider.TabIndex = 530
        Me.lbl_ControllerStatusDivider.Text = "Label64"
        '
        'lbl_ControllerStatus
        '
        Me.lbl_ControllerStatus.AutoSize = True
        Me.lbl_ControllerStatus.Location = New System.Drawing.Point(242, 402)
        Me.lbl_ControllerStatus.Name = "lbl_ControllerStatus"
        Me.lbl_ControllerStatus.Size = New System.Drawing.Size(84, 13)
        Me.lbl_ControllerStatus.TabIndex = 596
        Me.lbl_ControllerStatus.Text = "Controller Status"
        '
        'lbl_TriplineStatus
        '
        Me.lbl_TriplineStatus.AutoSize = True
        Me.lbl_TriplineStatus.Location = New System.Drawing.Point(9, 402)
        Me.lbl_TriplineStatus.Name = "lbl_TriplineStatus"
        Me.lbl_TriplineStatus.Size = New System.Drawing.Size(72, 13)
        Me.lbl_TriplineStatus.TabIndex = 595
        Me.lbl_TriplineStatus.Text = "Tripline status"
        '
        'lbl_PSUCommandButtons
        '
        Me.lbl_PSUCommandButtons.AutoSize = True
        Me.lbl_PSUCommandButtons.Location = New System.Drawing.Point(868, 5)
        Me.lbl_PSUCommandButtons.Name = "lbl_PSUCommandButtons"
        Me.lbl_PSUCommandButtons.Size = New System.Drawing.Size(83, 13)
        Me.lbl_PSUCommandButtons.TabIndex = 593
        Me.lbl_PSUCommandButtons.Text = "PSU commands"
        '
        'lbl_RemoteControl_SlopeLimiterEnable_C1
        '
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.Location = New System.Drawing.Point(244, 491)
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.Name = "lbl_RemoteControl_SlopeLimiterEnable_C1"
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.TabIndex = 591
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.Text = "Slope limiter C1 enable"
        Me.lbl_RemoteControl_SlopeLimiterEnable_C1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_V5_OutputActive
        '
        Me.lbl_RemoteControl_V5_OutputActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_V5_OutputActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_V5_OutputActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_V5_OutputActive.Location = New System.Drawing.Point(383, 545)
        Me.lbl_RemoteControl_V5_OutputActive.Name = "lbl_RemoteControl_V5_OutputActive"
        Me.lbl_RemoteControl_V5_OutputActive.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_V5_OutputActive.TabIndex = 590
        Me.lbl_RemoteControl_V5_OutputActive.Text = "V5 Output active"
        Me.lbl_RemoteControl_V5_OutputActive.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_ControllerEnable
        '
        Me.lbl_RemoteControl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_ControllerEnable.Location = New System.Drawing.Point(244, 509)
        Me.lbl_RemoteControl_ControllerEnable.Name = "lbl_RemoteControl_ControllerEnable"
        Me.lbl_RemoteControl_ControllerEnable.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_ControllerEnable.TabIndex = 589
        Me.lbl_RemoteControl_ControllerEnable.Text = "Controller enable"
        Me.lbl_RemoteControl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_2_V5_Active
        '
        Me.lbl_RemoteControl_Contr_2_V5_Active.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_2_V5_Active.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_2_V5_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_2_V5_Active.Location = New System.Drawing.Point(383, 455)
        Me.lbl_RemoteControl_Contr_2_V5_Active.Name = "lbl_RemoteControl_Contr_2_V5_Active"
        Me.lbl_RemoteControl_Contr_2_V5_Active.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_2_V5_Active.TabIndex = 588
        Me.lbl_RemoteControl_Contr_2_V5_Active.Text = "Contr. 2 V5 active"
        Me.lbl_RemoteControl_Contr_2_V5_Active.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_1_V5_Active
        '
        Me.lbl_RemoteControl_Contr_1_V5_Active.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_1_V5_Active.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_1_V5_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_1_V5_Active.Location = New System.Drawing.Point(244, 455)
        Me.lbl_RemoteControl_Contr_1_V5_Active.Name = "lbl_RemoteControl_Contr_1_V5_Active"
        Me.lbl_RemoteControl_Contr_1_V5_Active.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_1_V5_Active.TabIndex = 587
        Me.lbl_RemoteControl_Contr_1_V5_Active.Text = "Contr. 1 V5 active"
        Me.lbl_RemoteControl_Contr_1_V5_Active.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_PWM_DriveMuxOut
        '
        Me.lbl_RemoteControl_PWM_DriveMuxOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_PWM_DriveMuxOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_PWM_DriveMuxOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_PWM_DriveMuxOut.Location = New System.Drawing.Point(244, 563)
        Me.lbl_RemoteControl_PWM_DriveMuxOut.Name = "lbl_RemoteControl_PWM_DriveMuxOut"
        Me.lbl_RemoteControl_PWM_DriveMuxOut.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_PWM_DriveMuxOut.TabIndex = 586
        Me.lbl_RemoteControl_PWM_DriveMuxOut.Text = "PWM drive mux out"
        Me.lbl_RemoteControl_PWM_DriveMuxOut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_2_PWM_Drive
        '
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.Location = New System.Drawing.Point(383, 473)
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.Name = "lbl_RemoteControl_Contr_2_PWM_Drive"
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.TabIndex = 585
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.Text = "Contr. 2 PWM drive"
        Me.lbl_RemoteControl_Contr_2_PWM_Drive.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_1_PWM_Drive
        '
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.Location = New System.Drawing.Point(244, 473)
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.Name = "lbl_RemoteControl_Contr_1_PWM_Drive"
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.TabIndex = 584
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.Text = "Contr. 1 PWM drive"
        Me.lbl_RemoteControl_Contr_1_PWM_Drive.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_DegaussingActive
        '
        Me.lbl_RemoteControl_DegaussingActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_DegaussingActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_DegaussingActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_DegaussingActive.Location = New System.Drawing.Point(244, 545)
        Me.lbl_RemoteControl_DegaussingActive.Name = "lbl_RemoteControl_DegaussingActive"
        Me.lbl_RemoteControl_DegaussingActive.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_DegaussingActive.TabIndex = 583
        Me.lbl_RemoteControl_DegaussingActive.Text = "Degaussing active"
        Me.lbl_RemoteControl_DegaussingActive.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_2_P2_PartActive
        '
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.Location = New System.Drawing.Point(383, 437)
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.Name = "lbl_RemoteControl_Contr_2_P2_PartActive"
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.TabIndex = 582
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.Text = "Contr. 2 P2 part active"
        Me.lbl_RemoteControl_Contr_2_P2_PartActive.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_1_P2_PartActive
        '
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.Location = New System.Drawing.Point(244, 437)
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.Name = "lbl_RemoteControl_Contr_1_P2_PartActive"
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.TabIndex = 581
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.Text = "Contr. 1 P2 part active"
        Me.lbl_RemoteControl_Contr_1_P2_PartActive.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_2_I_PartDisable
        '
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.Location = New System.Drawing.Point(383, 419)
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.Name = "lbl_RemoteControl_Contr_2_I_PartDisable"
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.TabIndex = 580
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.Text = "Contr. 2 I part disable"
        Me.lbl_RemoteControl_Contr_2_I_PartDisable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_Contr_1_I_PartDisable
        '
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.Location = New System.Drawing.Point(244, 419)
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.Name = "lbl_RemoteControl_Contr_1_I_PartDisable"
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.TabIndex = 579
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.Text = "Contr. 1 I part disable"
        Me.lbl_RemoteControl_Contr_1_I_PartDisable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RightMouseClickPossible
        '
        Me.lbl_RightMouseClickPossible.AutoSize = True
        Me.lbl_RightMouseClickPossible.Location = New System.Drawing.Point(647, 527)
        Me.lbl_RightMouseClickPossible.Name = "lbl_RightMouseClickPossible"
        Me.lbl_RightMouseClickPossible.Size = New System.Drawing.Size(184, 39)
        Me.lbl_RightMouseClickPossible.TabIndex = 578
        Me.lbl_RightMouseClickPossible.Text = "Right mouse click on ""Set value""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "buttons activates / deactivates the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sa" & _
            "ving of set values in the MFU flash."
        Me.lbl_RightMouseClickPossible.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_PrepareModuleForReset
        '
        Me.btn_PrepareModuleForReset.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_PrepareModuleForReset.Enabled = False
        Me.btn_PrepareModuleForReset.Location = New System.Drawing.Point(866, 560)
        Me.btn_PrepareModuleForReset.Name = "btn_PrepareModuleForReset"
        Me.btn_PrepareModuleForReset.Size = New System.Drawing.Size(161, 36)
        Me.btn_PrepareModuleForReset.TabIndex = 21
        Me.btn_PrepareModuleForReset.Text = "Prepare module for reset"
        Me.btn_PrepareModuleForReset.UseVisualStyleBackColor = False
        '
        'lbl_Controller_1_SetValue
        '
        Me.lbl_Controller_1_SetValue.BackColor = System.Drawing.Color.White
        Me.lbl_Controller_1_SetValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Controller_1_SetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Controller_1_SetValue.Location = New System.Drawing.Point(8, 20)
        Me.lbl_Controller_1_SetValue.Name = "lbl_Controller_1_SetValue"
        Me.lbl_Controller_1_SetValue.Size = New System.Drawing.Size(215, 38)
        Me.lbl_Controller_1_SetValue.TabIndex = 576
        Me.lbl_Controller_1_SetValue.Text = "---"
        Me.lbl_Controller_1_SetValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlCommandOut
        '
        Me.lbl_RemoteControlCommandOut.BackColor = System.Drawing.Color.LightYellow
        Me.lbl_RemoteControlCommandOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlCommandOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlCommandOut.Location = New System.Drawing.Point(8, 347)
        Me.lbl_RemoteControlCommandOut.Name = "lbl_RemoteControlCommandOut"
        Me.lbl_RemoteControlCommandOut.Size = New System.Drawing.Size(215, 20)
        Me.lbl_RemoteControlCommandOut.TabIndex = 575
        Me.lbl_RemoteControlCommandOut.Text = "- - -"
        Me.lbl_RemoteControlCommandOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlUSITripline10
        '
        Me.lbl_RemoteControlUSITripline10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline10.Location = New System.Drawing.Point(8, 581)
        Me.lbl_RemoteControlUSITripline10.Name = "lbl_RemoteControlUSITripline10"
        Me.lbl_RemoteControlUSITripline10.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline10.TabIndex = 567
        Me.lbl_RemoteControlUSITripline10.Text = "Tripline 10"
        Me.lbl_RemoteControlUSITripline10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline05
        '
        Me.lbl_RemoteControlUSITripline05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline05.Location = New System.Drawing.Point(8, 491)
        Me.lbl_RemoteControlUSITripline05.Name = "lbl_RemoteControlUSITripline05"
        Me.lbl_RemoteControlUSITripline05.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline05.TabIndex = 568
        Me.lbl_RemoteControlUSITripline05.Text = "Tripline 5"
        Me.lbl_RemoteControlUSITripline05.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline09
        '
        Me.lbl_RemoteControlUSITripline09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline09.Location = New System.Drawing.Point(8, 563)
        Me.lbl_RemoteControlUSITripline09.Name = "lbl_RemoteControlUSITripline09"
        Me.lbl_RemoteControlUSITripline09.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline09.TabIndex = 566
        Me.lbl_RemoteControlUSITripline09.Text = "Tripline 9"
        Me.lbl_RemoteControlUSITripline09.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline04
        '
        Me.lbl_RemoteControlUSITripline04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline04.Location = New System.Drawing.Point(8, 473)
        Me.lbl_RemoteControlUSITripline04.Name = "lbl_RemoteControlUSITripline04"
        Me.lbl_RemoteControlUSITripline04.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline04.TabIndex = 571
        Me.lbl_RemoteControlUSITripline04.Text = "Tripline 4"
        Me.lbl_RemoteControlUSITripline04.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline08
        '
        Me.lbl_RemoteControlUSITripline08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline08.Location = New System.Drawing.Point(8, 545)
        Me.lbl_RemoteControlUSITripline08.Name = "lbl_RemoteControlUSITripline08"
        Me.lbl_RemoteControlUSITripline08.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline08.TabIndex = 570
        Me.lbl_RemoteControlUSITripline08.Text = "Tripline 8"
        Me.lbl_RemoteControlUSITripline08.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline03
        '
        Me.lbl_RemoteControlUSITripline03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline03.Location = New System.Drawing.Point(8, 455)
        Me.lbl_RemoteControlUSITripline03.Name = "lbl_RemoteControlUSITripline03"
        Me.lbl_RemoteControlUSITripline03.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline03.TabIndex = 569
        Me.lbl_RemoteControlUSITripline03.Text = "Tripline 3"
        Me.lbl_RemoteControlUSITripline03.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline07
        '
        Me.lbl_RemoteControlUSITripline07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline07.Location = New System.Drawing.Point(8, 527)
        Me.lbl_RemoteControlUSITripline07.Name = "lbl_RemoteControlUSITripline07"
        Me.lbl_RemoteControlUSITripline07.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline07.TabIndex = 574
        Me.lbl_RemoteControlUSITripline07.Text = "Tripline 7"
        Me.lbl_RemoteControlUSITripline07.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline02
        '
        Me.lbl_RemoteControlUSITripline02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline02.Location = New System.Drawing.Point(8, 437)
        Me.lbl_RemoteControlUSITripline02.Name = "lbl_RemoteControlUSITripline02"
        Me.lbl_RemoteControlUSITripline02.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline02.TabIndex = 573
        Me.lbl_RemoteControlUSITripline02.Text = "Tripline 2"
        Me.lbl_RemoteControlUSITripline02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline06
        '
        Me.lbl_RemoteControlUSITripline06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline06.Location = New System.Drawing.Point(8, 509)
        Me.lbl_RemoteControlUSITripline06.Name = "lbl_RemoteControlUSITripline06"
        Me.lbl_RemoteControlUSITripline06.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline06.TabIndex = 572
        Me.lbl_RemoteControlUSITripline06.Text = "Tripline 6"
        Me.lbl_RemoteControlUSITripline06.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlUSITripline01
        '
        Me.lbl_RemoteControlUSITripline01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlUSITripline01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlUSITripline01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlUSITripline01.Location = New System.Drawing.Point(8, 419)
        Me.lbl_RemoteControlUSITripline01.Name = "lbl_RemoteControlUSITripline01"
        Me.lbl_RemoteControlUSITripline01.Size = New System.Drawing.Size(215, 17)
        Me.lbl_RemoteControlUSITripline01.TabIndex = 565
        Me.lbl_RemoteControlUSITripline01.Text = "Tripline 1"
        Me.lbl_RemoteControlUSITripline01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControlParameters
        '
        Me.lbl_RemoteControlParameters.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlParameters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlParameters.Location = New System.Drawing.Point(8, 305)
        Me.lbl_RemoteControlParameters.Name = "lbl_RemoteControlParameters"
        Me.lbl_RemoteControlParameters.Size = New System.Drawing.Size(215, 20)
        Me.lbl_RemoteControlParameters.TabIndex = 564
        Me.lbl_RemoteControlParameters.Text = "- - -"
        Me.lbl_RemoteControlParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlModulesReady
        '
        Me.lbl_RemoteControlModulesReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlModulesReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlModulesReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlModulesReady.Location = New System.Drawing.Point(8, 284)
        Me.lbl_RemoteControlModulesReady.Name = "lbl_RemoteControlModulesReady"
        Me.lbl_RemoteControlModulesReady.Size = New System.Drawing.Size(215, 20)
        Me.lbl_RemoteControlModulesReady.TabIndex = 563
        Me.lbl_RemoteControlModulesReady.Text = "- - -"
        Me.lbl_RemoteControlModulesReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlWarnings
        '
        Me.lbl_RemoteControlWarnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlWarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlWarnings.Location = New System.Drawing.Point(116, 326)
        Me.lbl_RemoteControlWarnings.Name = "lbl_RemoteControlWarnings"
        Me.lbl_RemoteControlWarnings.Size = New System.Drawing.Size(107, 20)
        Me.lbl_RemoteControlWarnings.TabIndex = 562
        Me.lbl_RemoteControlWarnings.Text = "- - -"
        Me.lbl_RemoteControlWarnings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlErrors
        '
        Me.lbl_RemoteControlErrors.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlErrors.Location = New System.Drawing.Point(8, 326)
        Me.lbl_RemoteControlErrors.Name = "lbl_RemoteControlErrors"
        Me.lbl_RemoteControlErrors.Size = New System.Drawing.Size(107, 20)
        Me.lbl_RemoteControlErrors.TabIndex = 561
        Me.lbl_RemoteControlErrors.Text = "- - -"
        Me.lbl_RemoteControlErrors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlControllerEnable
        '
        Me.lbl_RemoteControlControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlControllerEnable.Location = New System.Drawing.Point(8, 263)
        Me.lbl_RemoteControlControllerEnable.Name = "lbl_RemoteControlControllerEnable"
        Me.lbl_RemoteControlControllerEnable.Size = New System.Drawing.Size(215, 20)
        Me.lbl_RemoteControlControllerEnable.TabIndex = 560
        Me.lbl_RemoteControlControllerEnable.Text = "- - -"
        Me.lbl_RemoteControlControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlCheckSum
        '
        Me.lbl_RemoteControlCheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlCheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlCheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lbl_RemoteControlCheckSum.Location = New System.Drawing.Point(8, 242)
        Me.lbl_RemoteControlCheckSum.Name = "lbl_RemoteControlCheckSum"
        Me.lbl_RemoteControlCheckSum.Size = New System.Drawing.Size(215, 20)
        Me.lbl_RemoteControlCheckSum.TabIndex = 559
        Me.lbl_RemoteControlCheckSum.Text = "- - -"
        Me.lbl_RemoteControlCheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlNoInterlocks
        '
        Me.lbl_RemoteControlNoInterlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlNoInterlocks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlNoInterlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lbl_RemoteControlNoInterlocks.Location = New System.Drawing.Point(8, 221)
        Me.lbl_RemoteControlNoInterlocks.Name = "lbl_RemoteControlNoInterlocks"
        Me.lbl_RemoteControlNoInterlocks.Size = New System.Drawing.Size(215, 20)
        Me.lbl_RemoteControlNoInterlocks.TabIndex = 558
        Me.lbl_RemoteControlNoInterlocks.Text = "- - -"
        Me.lbl_RemoteControlNoInterlocks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_SetValue_PhysicalQuantity_D
        '
        Me.tbo_SetValue_PhysicalQuantity_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValue_PhysicalQuantity_D.Location = New System.Drawing.Point(648, 496)
        Me.tbo_SetValue_PhysicalQuantity_D.Name = "tbo_SetValue_PhysicalQuantity_D"
        Me.tbo_SetValue_PhysicalQuantity_D.Size = New System.Drawing.Size(26, 20)
        Me.tbo_SetValue_PhysicalQuantity_D.TabIndex = 10
        Me.tbo_SetValue_PhysicalQuantity_D.Text = "V"
        Me.tbo_SetValue_PhysicalQuantity_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValue_PhysicalQuantity_C
        '
        Me.tbo_SetValue_PhysicalQuantity_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValue_PhysicalQuantity_C.Location = New System.Drawing.Point(648, 470)
        Me.tbo_SetValue_PhysicalQuantity_C.Name = "tbo_SetValue_PhysicalQuantity_C"
        Me.tbo_SetValue_PhysicalQuantity_C.Size = New System.Drawing.Size(26, 20)
        Me.tbo_SetValue_PhysicalQuantity_C.TabIndex = 7
        Me.tbo_SetValue_PhysicalQuantity_C.Text = "V"
        Me.tbo_SetValue_PhysicalQuantity_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValue_PhysicalQuantity_B
        '
        Me.tbo_SetValue_PhysicalQuantity_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValue_PhysicalQuantity_B.Location = New System.Drawing.Point(648, 444)
        Me.tbo_SetValue_PhysicalQuantity_B.Name = "tbo_SetValue_PhysicalQuantity_B"
        Me.tbo_SetValue_PhysicalQuantity_B.Size = New System.Drawing.Size(26, 20)
        Me.tbo_SetValue_PhysicalQuantity_B.TabIndex = 4
        Me.tbo_SetValue_PhysicalQuantity_B.Text = "V"
        Me.tbo_SetValue_PhysicalQuantity_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValue_PhysicalQuantity_A
        '
        Me.tbo_SetValue_PhysicalQuantity_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValue_PhysicalQuantity_A.Location = New System.Drawing.Point(648, 418)
        Me.tbo_SetValue_PhysicalQuantity_A.Name = "tbo_SetValue_PhysicalQuantity_A"
        Me.tbo_SetValue_PhysicalQuantity_A.Size = New System.Drawing.Size(26, 20)
        Me.tbo_SetValue_PhysicalQuantity_A.TabIndex = 1
        Me.tbo_SetValue_PhysicalQuantity_A.Text = "V"
        Me.tbo_SetValue_PhysicalQuantity_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_RemoteControlRemoteLocalPSUStatus
        '
        Me.lbl_RemoteControlRemoteLocalPSUStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlRemoteLocalPSUStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlRemoteLocalPSUStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlRemoteLocalPSUStatus.Location = New System.Drawing.Point(8, 368)
        Me.lbl_RemoteControlRemoteLocalPSUStatus.Name = "lbl_RemoteControlRemoteLocalPSUStatus"
        Me.lbl_RemoteControlRemoteLocalPSUStatus.Size = New System.Drawing.Size(215, 25)
        Me.lbl_RemoteControlRemoteLocalPSUStatus.TabIndex = 553
        Me.lbl_RemoteControlRemoteLocalPSUStatus.Text = "- - -"
        Me.lbl_RemoteControlRemoteLocalPSUStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RemoteControlDisplayPSUStatus
        '
        Me.lbl_RemoteControlDisplayPSUStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControlDisplayPSUStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControlDisplayPSUStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControlDisplayPSUStatus.Location = New System.Drawing.Point(8, 200)
        Me.lbl_RemoteControlDisplayPSUStatus.Name = "lbl_RemoteControlDisplayPSUStatus"
        Me.lbl_RemoteControlDisplayPSUStatus.Size = New System.Drawing.Size(215, 20)
        Me.lbl_RemoteControlDisplayPSUStatus.TabIndex = 552
        Me.lbl_RemoteControlDisplayPSUStatus.Text = "- - -"
        Me.lbl_RemoteControlDisplayPSUStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ActValueB_FSP021
        '
        Me.lbl_ActValueB_FSP021.BackColor = System.Drawing.Color.White
        Me.lbl_ActValueB_FSP021.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ActValueB_FSP021.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActValueB_FSP021.Location = New System.Drawing.Point(8, 138)
        Me.lbl_ActValueB_FSP021.Name = "lbl_ActValueB_FSP021"
        Me.lbl_ActValueB_FSP021.Size = New System.Drawing.Size(215, 38)
        Me.lbl_ActValueB_FSP021.TabIndex = 551
        Me.lbl_ActValueB_FSP021.Text = "---"
        Me.lbl_ActValueB_FSP021.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ActValueA_FSP020
        '
        Me.lbl_ActValueA_FSP020.BackColor = System.Drawing.Color.White
        Me.lbl_ActValueA_FSP020.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ActValueA_FSP020.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActValueA_FSP020.Location = New System.Drawing.Point(8, 80)
        Me.lbl_ActValueA_FSP020.Name = "lbl_ActValueA_FSP020"
        Me.lbl_ActValueA_FSP020.Size = New System.Drawing.Size(215, 38)
        Me.lbl_ActValueA_FSP020.TabIndex = 550
        Me.lbl_ActValueA_FSP020.Text = "---"
        Me.lbl_ActValueA_FSP020.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_PSURemoteControlViaPCAAndUSB
        '
        Me.chk_PSURemoteControlViaPCAAndUSB.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_PSURemoteControlViaPCAAndUSB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_PSURemoteControlViaPCAAndUSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PSURemoteControlViaPCAAndUSB.Location = New System.Drawing.Point(239, 362)
        Me.chk_PSURemoteControlViaPCAAndUSB.Name = "chk_PSURemoteControlViaPCAAndUSB"
        Me.chk_PSURemoteControlViaPCAAndUSB.Size = New System.Drawing.Size(603, 34)
        Me.chk_PSURemoteControlViaPCAAndUSB.TabIndex = 543
        Me.chk_PSURemoteControlViaPCAAndUSB.Text = "---"
        Me.chk_PSURemoteControlViaPCAAndUSB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_PSURemoteControlViaPCAAndUSB.UseVisualStyleBackColor = True
        '
        'btn_RemoteControlSetAndSendSetValueD
        '
        Me.btn_RemoteControlSetAndSendSetValueD.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_RemoteControlSetAndSendSetValueD.Enabled = False
        Me.btn_RemoteControlSetAndSendSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoteControlSetAndSendSetValueD.Location = New System.Drawing.Point(680, 496)
        Me.btn_RemoteControlSetAndSendSetValueD.Name = "btn_RemoteControlSetAndSendSetValueD"
        Me.btn_RemoteControlSetAndSendSetValueD.Size = New System.Drawing.Size(154, 20)
        Me.btn_RemoteControlSetAndSendSetValueD.TabIndex = 11
        Me.btn_RemoteControlSetAndSendSetValueD.Text = "Set value D"
        Me.btn_RemoteControlSetAndSendSetValueD.UseVisualStyleBackColor = False
        '
        'tbo_RemoteControlSetValue_D
        '
        Me.tbo_RemoteControlSetValue_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_RemoteControlSetValue_D.Location = New System.Drawing.Point(539, 496)
        Me.tbo_RemoteControlSetValue_D.Name = "tbo_RemoteControlSetValue_D"
        Me.tbo_RemoteControlSetValue_D.Size = New System.Drawing.Size(103, 20)
        Me.tbo_RemoteControlSetValue_D.TabIndex = 9
        Me.tbo_RemoteControlSetValue_D.Text = "0"
        Me.tbo_RemoteControlSetValue_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_RemoteControlSetAndSendSetValueC
        '
        Me.btn_RemoteControlSetAndSendSetValueC.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_RemoteControlSetAndSendSetValueC.Enabled = False
        Me.btn_RemoteControlSetAndSendSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoteControlSetAndSendSetValueC.Location = New System.Drawing.Point(680, 469)
        Me.btn_RemoteControlSetAndSendSetValueC.Name = "btn_RemoteControlSetAndSendSetValueC"
        Me.btn_RemoteControlSetAndSendSetValueC.Size = New System.Drawing.Size(154, 20)
        Me.btn_RemoteControlSetAndSendSetValueC.TabIndex = 8
        Me.btn_RemoteControlSetAndSendSetValueC.Text = "Set value C"
        Me.btn_RemoteControlSetAndSendSetValueC.UseVisualStyleBackColor = False
        '
        'tbo_RemoteControlSetValue_C
        '
        Me.tbo_RemoteControlSetValue_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_RemoteControlSetValue_C.Location = New System.Drawing.Point(539, 470)
        Me.tbo_RemoteControlSetValue_C.Name = "tbo_RemoteControlSetValue_C"
        Me.tbo_RemoteControlSetValue_C.Size = New System.Drawing.Size(103, 20)
        Me.tbo_RemoteControlSetValue_C.TabIndex = 6
        Me.tbo_RemoteControlSetValue_C.Text = "0"
        Me.tbo_RemoteControlSetValue_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_RemoteControl_InterlockList
        '
        Me.lb_RemoteControl_InterlockList.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lb_RemoteControl_InterlockList.FormattingEnabled = True
        Me.lb_RemoteControl_InterlockList.ItemHeight = 20
        Me.lb_RemoteControl_InterlockList.Location = New System.Drawing.Point(239, 12)
        Me.lb_RemoteControl_InterlockList.Name = "lb_RemoteControl_InterlockList"
        Me.lb_RemoteControl_InterlockList.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lb_RemoteControl_InterlockList.Size = New System.Drawing.Size(603, 344)
        Me.lb_RemoteControl_InterlockList.TabIndex = 538
        '
        'btn_RemoteControlSetAndSendSetValueB
        '
        Me.btn_RemoteControlSetAndSendSetValueB.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_RemoteControlSetAndSendSetValueB.Enabled = False
        Me.btn_RemoteControlSetAndSendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoteControlSetAndSendSetValueB.Location = New System.Drawing.Point(680, 443)
        Me.btn_RemoteControlSetAndSendSetValueB.Name = "btn_RemoteControlSetAndSendSetValueB"
        Me.btn_RemoteControlSetAndSendSetValueB.Size = New System.Drawing.Size(154, 20)
        Me.btn_RemoteControlSetAndSendSetValueB.TabIndex = 5
        Me.btn_RemoteControlSetAndSendSetValueB.Text = "Set value B"
        Me.btn_RemoteControlSetAndSendSetValueB.UseVisualStyleBackColor = False
        '
        'btn_RemoteControlSetAndSendSetValueA
        '
        Me.btn_RemoteControlSetAndSendSetValueA.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_RemoteControlSetAndSendSetValueA.Enabled = False
        Me.btn_RemoteControlSetAndSendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoteControlSetAndSendSetValueA.Location = New System.Drawing.Point(680, 418)
        Me.btn_RemoteControlSetAndSendSetValueA.Name = "btn_RemoteControlSetAndSendSetValueA"
        Me.btn_RemoteControlSetAndSendSetValueA.Size = New System.Drawing.Size(154, 20)
        Me.btn_RemoteControlSetAndSendSetValueA.TabIndex = 2
        Me.btn_RemoteControlSetAndSendSetValueA.Text = "Set value A"
        Me.btn_RemoteControlSetAndSendSetValueA.UseVisualStyleBackColor = False
        '
        'tbo_RemoteControlSetValue_A
        '
        Me.tbo_RemoteControlSetValue_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_RemoteControlSetValue_A.Location = New System.Drawing.Point(539, 418)
        Me.tbo_RemoteControlSetValue_A.Name = "tbo_RemoteControlSetValue_A"
        Me.tbo_RemoteControlSetValue_A.Size = New System.Drawing.Size(103, 20)
        Me.tbo_RemoteControlSetValue_A.TabIndex = 0
        Me.tbo_RemoteControlSetValue_A.Text = "0"
        Me.tbo_RemoteControlSetValue_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_RemoteControlSetValue_B
        '
        Me.tbo_RemoteControlSetValue_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_RemoteControlSetValue_B.Location = New System.Drawing.Point(539, 444)
        Me.tbo_RemoteControlSetValue_B.Name = "tbo_RemoteControlSetValue_B"
        Me.tbo_RemoteControlSetValue_B.Size = New System.Drawing.Size(103, 20)
        Me.tbo_RemoteControlSetValue_B.TabIndex = 3
        Me.tbo_RemoteControlSetValue_B.Text = "0"
        Me.tbo_RemoteControlSetValue_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_RemoteControlPSU_RESET
        '
        Me.btn_RemoteControlPSU_RESET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_RemoteControlPSU_RESET.Enabled = False
        Me.btn_RemoteControlPSU_RESET.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoteControlPSU_RESET.Location = New System.Drawing.Point(866, 138)
        Me.btn_RemoteControlPSU_RESET.Name = "btn_RemoteControlPSU_RESET"
        Me.btn_RemoteControlPSU_RESET.Size = New System.Drawing.Size(161, 38)
        Me.btn_RemoteControlPSU_RESET.TabIndex = 14
        Me.btn_RemoteControlPSU_RESET.Text = "RESET"
        Me.btn_RemoteControlPSU_RESET.UseVisualStyleBackColor = False
        '
        'btn_RemoteControlPSU_OFF
        '
        Me.btn_RemoteControlPSU_OFF.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_RemoteControlPSU_OFF.Enabled = False
        Me.btn_RemoteControlPSU_OFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoteControlPSU_OFF.Location = New System.Drawing.Point(866, 80)
        Me.btn_RemoteControlPSU_OFF.Name = "btn_RemoteControlPSU_OFF"
        Me.btn_RemoteControlPSU_OFF.Size = New System.Drawing.Size(161, 38)
        Me.btn_RemoteControlPSU_OFF.TabIndex = 13
        Me.btn_RemoteControlPSU_OFF.Text = "OFF"
        Me.btn_RemoteControlPSU_OFF.UseVisualStyleBackColor = False
        '
        'btn_RemoteControlPSU_ON
        '
        Me.btn_RemoteControlPSU_ON.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_RemoteControlPSU_ON.Enabled = False
        Me.btn_RemoteControlPSU_ON.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoteControlPSU_ON.Location = New System.Drawing.Point(866, 20)
        Me.btn_RemoteControlPSU_ON.Name = "btn_RemoteControlPSU_ON"
        Me.btn_RemoteControlPSU_ON.Size = New System.Drawing.Size(161, 38)
        Me.btn_RemoteControlPSU_ON.TabIndex = 12
        Me.btn_RemoteControlPSU_ON.Text = "ON"
        Me.btn_RemoteControlPSU_ON.UseVisualStyleBackColor = False
        '
        'lbl_RemoteControl_RectSetValueA
        '
        Me.lbl_RemoteControl_RectSetValueA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectSetValueA.Location = New System.Drawing.Point(5, 12)
        Me.lbl_RemoteControl_RectSetValueA.Name = "lbl_RemoteControl_RectSetValueA"
        Me.lbl_RemoteControl_RectSetValueA.Size = New System.Drawing.Size(224, 51)
        Me.lbl_RemoteControl_RectSetValueA.TabIndex = 604
        '
        'lbl_RemoteControl_RectActualValueA
        '
        Me.lbl_RemoteControl_RectActualValueA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectActualValueA.Location = New System.Drawing.Point(5, 71)
        Me.lbl_RemoteControl_RectActualValueA.Name = "lbl_RemoteControl_RectActualValueA"
        Me.lbl_RemoteControl_RectActualValueA.Size = New System.Drawing.Size(224, 51)
        Me.lbl_RemoteControl_RectActualValueA.TabIndex = 605
        '
        'lbl_RemoteControl_RectActualValueB
        '
        Me.lbl_RemoteControl_RectActualValueB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectActualValueB.Location = New System.Drawing.Point(5, 130)
        Me.lbl_RemoteControl_RectActualValueB.Name = "lbl_RemoteControl_RectActualValueB"
        Me.lbl_RemoteControl_RectActualValueB.Size = New System.Drawing.Size(224, 51)
        Me.lbl_RemoteControl_RectActualValueB.TabIndex = 606
        '
        'lbl_RemoteControl_RectMisc
        '
        Me.lbl_RemoteControl_RectMisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectMisc.Location = New System.Drawing.Point(5, 189)
        Me.lbl_RemoteControl_RectMisc.Name = "lbl_RemoteControl_RectMisc"
        Me.lbl_RemoteControl_RectMisc.Size = New System.Drawing.Size(224, 207)
        Me.lbl_RemoteControl_RectMisc.TabIndex = 607
        '
        'lbl_RemoteControl_RectControllerStatus
        '
        Me.lbl_RemoteControl_RectControllerStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectControllerStatus.Location = New System.Drawing.Point(238, 408)
        Me.lbl_RemoteControl_RectControllerStatus.Name = "lbl_RemoteControl_RectControllerStatus"
        Me.lbl_RemoteControl_RectControllerStatus.Size = New System.Drawing.Size(284, 194)
        Me.lbl_RemoteControl_RectControllerStatus.TabIndex = 609
        '
        'lbl_RemoteControl_RectSpecialFeatures
        '
        Me.lbl_RemoteControl_RectSpecialFeatures.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectSpecialFeatures.Location = New System.Drawing.Point(862, 408)
        Me.lbl_RemoteControl_RectSpecialFeatures.Name = "lbl_RemoteControl_RectSpecialFeatures"
        Me.lbl_RemoteControl_RectSpecialFeatures.Size = New System.Drawing.Size(169, 194)
        Me.lbl_RemoteControl_RectSpecialFeatures.TabIndex = 611
        '
        'lbl_RemoteControl_RectPSUCommands
        '
        Me.lbl_RemoteControl_RectPSUCommands.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectPSUCommands.Location = New System.Drawing.Point(862, 12)
        Me.lbl_RemoteControl_RectPSUCommands.Name = "lbl_RemoteControl_RectPSUCommands"
        Me.lbl_RemoteControl_RectPSUCommands.Size = New System.Drawing.Size(169, 169)
        Me.lbl_RemoteControl_RectPSUCommands.TabIndex = 613
        '
        'lbl_RemoteControl_RectSetValues
        '
        Me.lbl_RemoteControl_RectSetValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectSetValues.Location = New System.Drawing.Point(532, 408)
        Me.lbl_RemoteControl_RectSetValues.Name = "lbl_RemoteControl_RectSetValues"
        Me.lbl_RemoteControl_RectSetValues.Size = New System.Drawing.Size(310, 194)
        Me.lbl_RemoteControl_RectSetValues.TabIndex = 610
        '
        'lbl_RemoteControl_RectTripLineStatus
        '
        Me.lbl_RemoteControl_RectTripLineStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RemoteControl_RectTripLineStatus.Location = New System.Drawing.Point(5, 408)
        Me.lbl_RemoteControl_RectTripLineStatus.Name = "lbl_RemoteControl_RectTripLineStatus"
        Me.lbl_RemoteControl_RectTripLineStatus.Size = New System.Drawing.Size(224, 194)
        Me.lbl_RemoteControl_RectTripLineStatus.TabIndex = 608
        '
        'Timer1s
        '
        Me.Timer1s.Interval = 1000
        '
        'lbl_RemoteControl_CurrentEqual
        '
        Me.lbl_RemoteControl_CurrentEqual.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_CurrentEqual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_CurrentEqual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_CurrentEqual.Location = New System.Drawing.Point(383, 562)
        Me.lbl_RemoteControl_CurrentEqual.Name = "lbl_RemoteControl_CurrentEqual"
        Me.lbl_RemoteControl_CurrentEqual.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_CurrentEqual.TabIndex = 614
        Me.lbl_RemoteControl_CurrentEqual.Text = "Current equal"
        Me.lbl_RemoteControl_CurrentEqual.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_RemoteControl_CurrentEqualSwitchOut
        '
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.Location = New System.Drawing.Point(383, 579)
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.Name = "lbl_RemoteControl_CurrentEqualSwitchOut"
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.Size = New System.Drawing.Size(133, 17)
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.TabIndex = 615
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.Text = "Current equal switch Out"
        Me.lbl_RemoteControl_CurrentEqualSwitchOut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_TimerNotRuning
        '
        Me.lbl_TimerNotRuning.AutoSize = True
        Me.lbl_TimerNotRuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimerNotRuning.ForeColor = System.Drawing.Color.Red
        Me.lbl_TimerNotRuning.Location = New System.Drawing.Point(885, 373)
        Me.lbl_TimerNotRuning.Name = "lbl_TimerNotRuning"
        Me.lbl_TimerNotRuning.Size = New System.Drawing.Size(142, 16)
        Me.lbl_TimerNotRuning.TabIndex = 616
        Me.lbl_TimerNotRuning.Text = "Timer NOT running!"
        '
        'uc_MFURemoteControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.lbl_RemoteControl_CurrentEqualSwitchOut)
        Me.Controls.Add(Me.lbl_RemoteControl_CurrentEqual)
        Me.Controls.Add(Me.lbl_RemoteControl_SlopeLimiterEnable_C2)
        Me.Controls.Add(Me.lbl_SpecialFeatureDescription)
        Me.Controls.Add(Me.lbl_SpecialFeatures)
        Me.Controls.Add(Me.lbl_SetValues)
        Me.Controls.Add(Me.lbl_Miscellaneous)
        Me.Controls.Add(Me.lbl_ActValueB_FSP021_Headline)
        Me.Controls.Add(Me.lbl_ActValueA_FSP020_Headline)
        Me.Controls.Add(Me.lbl_Controler_1_SetValue)
        Me.Controls.Add(Me.lbl_ControllerStatusDivider)
        Me.Controls.Add(Me.lbl_ControllerStatus)
        Me.Controls.Add(Me.lbl_TriplineStatus)
        Me.Controls.Add(Me.lbl_PSUCommandButtons)
        Me.Controls.Add(Me.lbl_RemoteControl_SlopeLimiterEnable_C1)
        Me.Controls.Add(Me.lbl_RemoteControl_V5_OutputActive)
        Me.Controls.Add(Me.lbl_RemoteControl_ControllerEnable)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_2_V5_Active)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_1_V5_Active)
        Me.Controls.Add(Me.lbl_RemoteControl_PWM_DriveMuxOut)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_2_PWM_Drive)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_1_PWM_Drive)
        Me.Controls.Add(Me.lbl_RemoteControl_DegaussingActive)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_2_P2_PartActive)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_1_P2_PartActive)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_2_I_PartDisable)
        Me.Controls.Add(Me.lbl_RemoteControl_Contr_1_I_PartDisable)
        Me.Controls.Add(Me.lbl_RightMouseClickPossible)
        Me.Controls.Add(Me.btn_PrepareModuleForReset)
        Me.Controls.Add(Me.lbl_Controller_1_SetValue)
        Me.Controls.Add(Me.lbl_RemoteControlCommandOut)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline10)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline05)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline09)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline04)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline08)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline03)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline07)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline02)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline06)
        Me.Controls.Add(Me.lbl_RemoteControlUSITripline01)
        Me.Controls.Add(Me.lbl_RemoteControlParameters)
        Me.Controls.Add(Me.lbl_RemoteControlModulesReady)
        Me.Controls.Add(Me.lbl_RemoteControlWarnings)
        Me.Controls.Add(Me.lbl_RemoteControlErrors)
        Me.Controls.Add(Me.lbl_RemoteControlControllerEnable)
        Me.Controls.Add(Me.lbl_RemoteControlCheckSum)
        Me.Controls.Add(Me.lbl_RemoteControlNoInterlocks)
        Me.Controls.Add(Me.tbo_SetValue_PhysicalQuantity_D)
        Me.Controls.Add(Me.tbo_SetValue_PhysicalQuantity_C)
        Me.Controls.Add(Me.tbo_SetValue_PhysicalQuantity_B)
        Me.Controls.Add(Me.tbo_SetValue_PhysicalQuantity_A)
        Me.Controls.Add(Me.lbl_RemoteControlRemoteLocalPSUStatus)
        Me.Controls.Add(Me.lbl_RemoteControlDisplayPSUStatus)
        Me.Controls.Add(Me.lbl_ActValueB_FSP021)
        Me.Controls.Add(Me.lbl_ActValueA_FSP020)
        Me.Controls.Add(Me.chk_PSURemoteControlViaPCAAndUSB)
        Me.Controls.Add(Me.btn_RemoteControlSetAndSendSetValueD)
        Me.Controls.Add(Me.tbo_RemoteControlSetValue_D)
        Me.Controls.Add(Me.btn_RemoteControlSetAndSendSetValueC)
        Me.Controls.Add(Me.tbo_RemoteControlSetValue_C)
        Me.Controls.Add(Me.lb_RemoteControl_InterlockList)
        Me.Controls.Add(Me.btn_RemoteControlSetAndSendSetValueB)
        Me.Controls.Add(Me.btn_RemoteControlSetAndSendSetValueA)
        Me.Controls.Add(Me.tbo_RemoteControlSetValue_A)
        Me.Controls.Add(Me.tbo_RemoteControlSetValue_B)
        Me.Controls.Add(Me.btn_RemoteControlPSU_RESET)
        Me.Controls.Add(Me.btn_RemoteControlPSU_OFF)
        Me.Controls.Add(Me.btn_RemoteControlPSU_ON)
        Me.Controls.Add(Me.lbl_RemoteControl_RectSetValueA)
        Me.Controls.Add(Me.lbl_RemoteControl_RectActualValueA)
        Me.Controls.Add(Me.lbl_RemoteControl_RectActualValueB)
        Me.Controls.Add(Me.lbl_RemoteControl_RectMisc)
        Me.Controls.Add(Me.lbl_RemoteControl_RectControllerStatus)
        Me.Controls.Add(Me.lbl_RemoteControl_RectSpecialFeatures)
        Me.Controls.Add(Me.lbl_RemoteControl_RectPSUCommands)
        Me.Controls.Add(Me.lbl_RemoteControl_RectSetValues)
        Me.Controls.Add(Me.lbl_RemoteControl_RectTripLineStatus)
        Me.Name = "uc_MFURemoteControl"
        Me.Size = New System.Drawing.Size(1038, 608)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
