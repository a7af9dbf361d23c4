Namespace Power_Config_Advanced
Partial Class frm_ExciteSPIModules
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cbo_USINr = New System.Windows.Forms.ComboBox()
        Me.lbl_USINrDesc = New System.Windows.Forms.Label()
        Me.btn_Read = New System.Windows.Forms.Button()
        Me.btn_Write = New System.Windows.Forms.Button()
        Me.lbl_ModuleNrDesc = New System.Windows.Forms.Label()
        Me.cbo_ModuleNr = New System.Windows.Forms.ComboBox()
        Me.lbl_SPIPortDesc = New System.Windows.Forms.Label()
        Me.cbo_SPIPort = New System.Windows.Forms.ComboBox()
        Me.lbl_SerialNumber = New System.Windows.Forms.Label()
        Me.lbl_SerialNumberDesc = New System.Windows.Forms.Label()
        Me.lbl_DesiredModuleIDDesc = New System.Windows.Forms.Label()
        Me.cbo_DesiredModuleID = New System.Windows.Forms.ComboBox()
        Me.lbl_DesiredModuleVersionDesc = New System.Windows.Forms.Label()
        Me.tbo_DesiredModuleVersion = New System.Windows.Forms.TextBox()
        Me.btn_Calibrate = New System.Windows.Forms.Button()
        Me.lbl_DesiredConnectedModule = New System.Windows.Forms.Label()
        Me.lbl_StatusDesc = New System.Windows.Forms.Label()
        Me.rdo_EEPROMWriteInProgress = New System.Windows.Forms.RadioButton()
        Me.rdo_SPIPortBusy = New System.Windows.Forms.RadioButton()
        Me.rdo_SlaveConnected = New System.Windows.Forms.RadioButton()
        Me.cbo_EEPROMWriteAddress = New System.Windows.Forms.ComboBox()
        Me.lbl_EEPROMWriteAddressDesc = New System.Windows.Forms.Label()
        Me.tbo_EEPROMDataToWrite = New System.Windows.Forms.TextBox()
        Me.lbl_EEPROMDataToWriteDesc = New System.Windows.Forms.Label()
        Me.rdo_IncommingTripLineFromSPI = New System.Windows.Forms.RadioButton()
        Me.Timer_500ms = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_CurrentModuleIDDesc = New System.Windows.Forms.Label()
        Me.lbl_CurrentModuleID = New System.Windows.Forms.Label()
        Me.lbl_CurrentModuleVersionDesc = New System.Windows.Forms.Label()
        Me.lbl_CurrentModuleVersion = New System.Windows.Forms.Label()
        Me.lbl_CurrentlyConnectedModule = New System.Windows.Forms.Label()
        Me.lbl_CurrentRect = New System.Windows.Forms.Label()
        Me.lbl_DesiredRect = New System.Windows.Forms.Label()
        Me.lbl_DesiredHeadline = New System.Windows.Forms.Label()
        Me.lbl_CurrentHeadline = New System.Windows.Forms.Label()
        Me.lbl_Offset_ADC1 = New System.Windows.Forms.Label()
        Me.lbl_Gain_ADC1 = New System.Windows.Forms.Label()
        Me.lbl_ReferenceVoltage = New System.Windows.Forms.Label()
        Me.lbl_ReferenceVoltageV = New System.Windows.Forms.Label()
        Me.tbo_ReferenceVoltage = New System.Windows.Forms.TextBox()
        Me.lbl_CalibrationRect = New System.Windows.Forms.Label()
        Me.lbl_CalibartionHeadline = New System.Windows.Forms.Label()
        Me.lbl_Offset_ADCx = New System.Windows.Forms.Label()
        Me.lbl_Gains_ADCx = New System.Windows.Forms.Label()
        Me.lbl_ADC1 = New System.Windows.Forms.Label()
        Me.lbl_ADC2 = New System.Windows.Forms.Label()
        Me.lbl_ADC3 = New System.Windows.Forms.Label()
        Me.lbl_ADC4 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_ADCx = New System.Windows.Forms.Label()
        Me.lbl_LiveView_RawADC1 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_RawADC2 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_RawADC3 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_RawADC4 = New System.Windows.Forms.Label()
        Me.chk_LiveView_ADCx = New System.Windows.Forms.CheckBox()
        Me.btn_ReadOffsetsGains = New System.Windows.Forms.Button()
        Me.chk_16xAverage_ADC = New System.Windows.Forms.CheckBox()
        Me.lbl_16xAverage_ADCx = New System.Windows.Forms.Label()
        Me.lbl_Gain_ADC4 = New System.Windows.Forms.Label()
        Me.lbl_Gain_ADC3 = New System.Windows.Forms.Label()
        Me.lbl_Gain_ADC2 = New System.Windows.Forms.Label()
        Me.lbl_Offset_ADC4 = New System.Windows.Forms.Label()
        Me.lbl_Offset_ADC3 = New System.Windows.Forms.Label()
        Me.lbl_Offset_ADC2 = New System.Windows.Forms.Label()
        Me.lbl_Offset_ADCs_Programmed = New System.Windows.Forms.Label()
        Me.lbl_Gain_ADCs_Programmed = New System.Windows.Forms.Label()
        Me.lbl_OffsetsGainsMeasured_Desc = New System.Windows.Forms.Label()
        Me.lbl_OffsetsGainsMeasured_Line1 = New System.Windows.Forms.Label()
        Me.lbl_Offset_ADCs_Programmed_Desc = New System.Windows.Forms.Label()
        Me.lbl_Gain_ADCs_Programmed_Desc = New System.Windows.Forms.Label()
        Me.lbl_OffsetGainProgrammed_Desc = New System.Windows.Forms.Label()
        Me.lbl_OffsetGainProgrammed_Line1 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_CorrectedADC4 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_CorrectedADC3 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_CorrectedADC2 = New System.Windows.Forms.Label()
        Me.lbl_LiveView_CorrectedADC1 = New System.Windows.Forms.Label()
        Me.lbl_ADCRawValues = New System.Windows.Forms.Label()
        Me.lbl_ADCCorrectedValues = New System.Windows.Forms.Label()
        Me.lbl_Hint = New System.Windows.Forms.Label()
        Me.chk_CalibrateWithSingleChannel1 = New System.Windows.Forms.CheckBox()
        Me.lbl_Hint2 = New System.Windows.Forms.Label()
        Me.MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar()
        Me.rdo_FSP017_WriteComplete = New System.Windows.Forms.RadioButton()
        Me.rdo_FSP017_ReadComplete = New System.Windows.Forms.RadioButton()
        Me.rdo_FSP017_TriggerConditionDetected = New System.Windows.Forms.RadioButton()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.lbl_Status_Rect = New System.Windows.Forms.Label()
        Me.lbl_NumberOfMeasuredValues = New System.Windows.Forms.Label()
        Me.lbl_NumberOfValues = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cbo_USINr
        '
        Me.cbo_USINr.FormattingEnabled = True
        Me.cbo_USINr.Location = New System.Drawing.Point(22, 28)
        Me.cbo_USINr.Name = "cbo_USINr"
        Me.cbo_USINr.Size = New System.Drawing.Size(61, 21)
        Me.cbo_USINr.TabIndex = 0
        '
        'lbl_USINrDesc
        '
        Me.lbl_USINrDesc.AutoSize = True
        Me.lbl_USINrDesc.Location = New System.Drawing.Point(19, 12)
        Me.lbl_USINrDesc.Name = "lbl_USINrDesc"
        Me.lbl_USINrDesc.Size = New System.Drawing.Size(42, 13)
        Me.lbl_USINrDesc.TabIndex = 1
        Me.lbl_USINrDesc.Text = "USI Nr."
        '
        'btn_Read
        '
        Me.btn_Read.Location = New System.Drawing.Point(223, 28)
        Me.btn_Read.Name = "btn_Read"
        Me.btn_Read.Size = New System.Drawing.Size(75, 23)
        Me.btn_Read.TabIndex = 2
        Me.btn_Read.Text = "Read"
        Me.btn_Read.UseVisualStyleBackColor = True
        '
        'btn_Write
        '
        Me.btn_Write.Location = New System.Drawing.Point(382, 319)
        Me.btn_Write.Name = "btn_Write"
        Me.btn_Write.Size = New System.Drawing.Size(75, 23)
        Me.btn_Write.TabIndex = 3
        Me.btn_Write.Text = "Write"
        Me.btn_Write.UseVisualStyleBackColor = True
        '
        'lbl_ModuleNrDesc
        '
        Me.lbl_ModuleNrDesc.AutoSize = True
        Me.lbl_ModuleNrDesc.Location = New System.Drawing.Point(86, 12)
        Me.lbl_ModuleNrDesc.Name = "lbl_ModuleNrDesc"
        Me.lbl_ModuleNrDesc.Size = New System.Drawing.Size(59, 13)
        Me.lbl_ModuleNrDesc.TabIndex = 1
        Me.lbl_ModuleNrDesc.Text = "Module Nr."
        '
        'cbo_ModuleNr
        '
        Me.cbo_ModuleNr.FormattingEnabled = True
        Me.cbo_ModuleNr.Location = New System.Drawing.Point(89, 28)
        Me.cbo_ModuleNr.Name = "cbo_ModuleNr"
        Me.cbo_ModuleNr.Size = New System.Drawing.Size(61, 21)
        Me.cbo_ModuleNr.TabIndex = 0
        '
        'lbl_SPIPortDesc
        '
        Me.lbl_SPIPortDesc.AutoSize = True
        Me.lbl_SPIPortDesc.Location = New System.Drawing.Point(153, 12)
        Me.lbl_SPIPortDesc.Name = "lbl_SPIPortDesc"
        Me.lbl_SPIPortDesc.Size = New System.Drawing.Size(46, 13)
        Me.lbl_SPIPortDesc.TabIndex = 1
        Me.lbl_SPIPortDesc.Text = "SPI Port"
        '
        'cbo_SPIPort
        '
        Me.cbo_SPIPort.FormattingEnabled = True
        Me.cbo_SPIPort.Location = New System.Drawing.Point(156, 28)
        Me.cbo_SPIPort.Name = "cbo_SPIPort"
        Me.cbo_SPIPort.Size = New System.Drawing.Size(61, 21)
        Me.cbo_SPIPort.TabIndex = 0
        '
        'lbl_SerialNumber
        '
        Me.lbl_SerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_SerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialNumber.Location = New System.Drawing.Point(20, 91)
        Me.lbl_SerialNumber.Name = "lbl_SerialNumber"
        Me.lbl_SerialNumber.Size = New System.Drawing.Size(234, 21)
        Me.lbl_SerialNumber.TabIndex = 4
        Me.lbl_SerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SerialNumberDesc
        '
        Me.lbl_SerialNumberDesc.AutoSize = True
        Me.lbl_SerialNumberDesc.Location = New System.Drawing.Point(17, 78)
        Me.lbl_SerialNumberDesc.Name = "lbl_SerialNumberDesc"
        Me.lbl_SerialNumberDesc.Size = New System.Drawing.Size(73, 13)
        Me.lbl_SerialNumberDesc.TabIndex = 1
        Me.lbl_SerialNumberDesc.Text = "Serial Number"
        '
        'lbl_DesiredModuleIDDesc
        '
        Me.lbl_DesiredModuleIDDesc.AutoSize = True
        Me.lbl_DesiredModuleIDDesc.Location = New System.Drawing.Point(17, 226)
        Me.lbl_DesiredModuleIDDesc.Name = "lbl_DesiredModuleIDDesc"
        Me.lbl_DesiredModuleIDDesc.Size = New System.Drawing.Size(95, 13)
        Me.lbl_DesiredModuleIDDesc.TabIndex = 1
        Me.lbl_DesiredModuleIDDesc.Text = "Desired Module ID"
        '
        'cbo_DesiredModuleID
        '
        Me.cbo_DesiredModuleID.FormattingEnabled = True
        Me.cbo_DesiredModuleID.Location = New System.Drawing.Point(20, 242)
        Me.cbo_DesiredModuleID.Name = "cbo_DesiredModuleID"
        Me.cbo_DesiredModuleID.Size = New System.Drawing.Size(114, 21)
        Me.cbo_DesiredModuleID.TabIndex = 0
        '
        'lbl_DesiredModuleVersionDesc
        '
        Me.lbl_DesiredModuleVersionDesc.AutoSize = True
        Me.lbl_DesiredModuleVersionDesc.Location = New System.Drawing.Point(137, 226)
        Me.lbl_DesiredModuleVersionDesc.Name = "lbl_DesiredModuleVersionDesc"
        Me.lbl_DesiredModuleVersionDesc.Size = New System.Drawing.Size(119, 13)
        Me.lbl_DesiredModuleVersionDesc.TabIndex = 1
        Me.lbl_DesiredModuleVersionDesc.Text = "Desired Module Version"
        '
        'tbo_DesiredModuleVersion
        '
        Me.tbo_DesiredModuleVersion.Location = New System.Drawing.Point(140, 243)
        Me.tbo_DesiredModuleVersion.Name = "tbo_DesiredModuleVersion"
        Me.tbo_DesiredModuleVersion.Size = New System.Drawing.Size(114, 20)
        Me.tbo_DesiredModuleVersion.TabIndex = 5
        '
        'btn_Calibrate
        '
        Me.btn_Calibrate.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btn_Calibrate.Location = New System.Drawing.Point(146, 557)
        Me.btn_Calibrate.Name = "btn_Calibrate"
        Me.btn_Calibrate.Size = New System.Drawing.Size(75, 23)
        Me.btn_Calibrate.TabIndex = 3
        Me.btn_Calibrate.Text = "Calibrate"
        Me.btn_Calibrate.UseVisualStyleBackColor = False
        '
        'lbl_DesiredConnectedModule
        '
        Me.lbl_DesiredConnectedModule.BackColor = System.Drawing.Color.White
        Me.lbl_DesiredConnectedModule.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DesiredConnectedModule.Location = New System.Drawing.Point(20, 270)
        Me.lbl_DesiredConnectedModule.Name = "lbl_DesiredConnectedModule"
        Me.lbl_DesiredConnectedModule.Size = New System.Drawing.Size(234, 21)
        Me.lbl_DesiredConnectedModule.TabIndex = 1
        Me.lbl_DesiredConnectedModule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_StatusDesc
        '
        Me.lbl_StatusDesc.AutoSize = True
        Me.lbl_StatusDesc.Location = New System.Drawing.Point(269, 78)
        Me.lbl_StatusDesc.Name = "lbl_StatusDesc"
        Me.lbl_StatusDesc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_StatusDesc.TabIndex = 1
        Me.lbl_StatusDesc.Text = "Status"
        '
        'rdo_EEPROMWriteInProgress
        '
        Me.rdo_EEPROMWriteInProgress.AutoSize = True
        Me.rdo_EEPROMWriteInProgress.Location = New System.Drawing.Point(272, 166)
        Me.rdo_EEPROMWriteInProgress.Name = "rdo_EEPROMWriteInProgress"
        Me.rdo_EEPROMWriteInProgress.Size = New System.Drawing.Size(155, 17)
        Me.rdo_EEPROMWriteInProgress.TabIndex = 6
        Me.rdo_EEPROMWriteInProgress.TabStop = True
        Me.rdo_EEPROMWriteInProgress.Text = "EEPROM Write In Progress"
        Me.rdo_EEPROMWriteInProgress.UseVisualStyleBackColor = True
        '
        'rdo_SPIPortBusy
        '
        Me.rdo_SPIPortBusy.AutoSize = True
        Me.rdo_SPIPortBusy.Location = New System.Drawing.Point(272, 143)
        Me.rdo_SPIPortBusy.Name = "rdo_SPIPortBusy"
        Me.rdo_SPIPortBusy.Size = New System.Drawing.Size(90, 17)
        Me.rdo_SPIPortBusy.TabIndex = 6
        Me.rdo_SPIPortBusy.TabStop = True
        Me.rdo_SPIPortBusy.Text = "SPI Port Busy"
        Me.rdo_SPIPortBusy.UseVisualStyleBackColor = True
        '
        'rdo_SlaveConnected
        '
        Me.rdo_SlaveConnected.AutoSize = True
        Me.rdo_SlaveConnected.Location = New System.Drawing.Point(272, 120)
        Me.rdo_SlaveConnected.Name = "rdo_SlaveConnected"
        Me.rdo_SlaveConnected.Size = New System.Drawing.Size(107, 17)
        Me.rdo_SlaveConnected.TabIndex = 6
        Me.rdo_SlaveConnected.TabStop = True
        Me.rdo_SlaveConnected.Text = "Slave Connected"
        Me.rdo_SlaveConnected.UseVisualStyleBackColor = True
        '
        'cbo_EEPROMWriteAddress
        '
        Me.cbo_EEPROMWriteAddress.FormattingEnabled = True
        Me.cbo_EEPROMWriteAddress.Location = New System.Drawing.Point(20, 320)
        Me.cbo_EEPROMWriteAddress.Name = "cbo_EEPROMWriteAddress"
        Me.cbo_EEPROMWriteAddress.Size = New System.Drawing.Size(234, 21)
        Me.cbo_EEPROMWriteAddress.TabIndex = 0
        '
        'lbl_EEPROMWriteAddressDesc
        '
        Me.lbl_EEPROMWriteAddressDesc.AutoSize = True
        Me.lbl_EEPROMWriteAddressDesc.Location = New System.Drawing.Point(17, 304)
        Me.lbl_EEPROMWriteAddressDesc.Name = "lbl_EEPROMWriteAddressDesc"
        Me.lbl_EEPROMWriteAddressDesc.Size = New System.Drawing.Size(122, 13)
        Me.lbl_EEPROMWriteAddressDesc.TabIndex = 1
        Me.lbl_EEPROMWriteAddressDesc.Text = "EEPROM Write Address"
        '
        'tbo_EEPROMDataToWrite
        '
        Me.tbo_EEPROMDataToWrite.Location = New System.Drawing.Point(262, 321)
        Me.tbo_EEPROMDataToWrite.Name = "tbo_EEPROMDataToWrite"
        Me.tbo_EEPROMDataToWrite.Size = New System.Drawing.Size(114, 20)
        Me.tbo_EEPROMDataToWrite.TabIndex = 5
        '
        'lbl_EEPROMDataToWriteDesc
        '
        Me.lbl_EEPROMDataToWriteDesc.AutoSize = True
        Me.lbl_EEPROMDataToWriteDesc.Location = New System.Drawing.Point(259, 303)
        Me.lbl_EEPROMDataToWriteDesc.Name = "lbl_EEPROMDataToWriteDesc"
        Me.lbl_EEPROMDataToWriteDesc.Size = New System.Drawing.Size(123, 13)
        Me.lbl_EEPROMDataToWriteDesc.TabIndex = 1
        Me.lbl_EEPROMDataToWriteDesc.Text = "EEPROM Data To Write"
        '
        'rdo_IncommingTripLineFromSPI
        '
        Me.rdo_IncommingTripLineFromSPI.Location = New System.Drawing.Point(272, 90)
        Me.rdo_IncommingTripLineFromSPI.Name = "rdo_IncommingTripLineFromSPI"
        Me.rdo_IncommingTripLineFromSPI.Size = New System.Drawing.Size(200, 32)
        Me.rdo_IncommingTripLineFromSPI.TabIndex = 6
        Me.rdo_IncommingTripLineFromSPI.TabStop = True
        Me.rdo_IncommingTripLineFromSPI.Text = "Incomming Trip Line From SPI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(not set in case of a p" & _
            "ulled Trip Line)"
        Me.rdo_IncommingTripLineFromSPI.UseVisualStyleBackColor = True
        '
        'lbl_CurrentModuleIDDesc
        '
        Me.lbl_CurrentModuleIDDesc.AutoSize = True
        Me.lbl_CurrentModuleIDDesc.Location = New System.Drawing.Point(17, 119)
        Me.lbl_CurrentModuleIDDesc.Name = "lbl_CurrentModuleIDDesc"
        Me.lbl_CurrentModuleIDDesc.Size = New System.Drawing.Size(93, 13)
        Me.lbl_CurrentModuleIDDesc.TabIndex = 1
        Me.lbl_CurrentModuleIDDesc.Text = "Current Module ID"
        '
        'lbl_CurrentModuleID
        '
        Me.lbl_CurrentModuleID.BackColor = System.Drawing.Color.White
        Me.lbl_CurrentModuleID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CurrentModuleID.Location = New System.Drawing.Point(20, 132)
        Me.lbl_CurrentModuleID.Name = "lbl_CurrentModuleID"
        Me.lbl_CurrentModuleID.Size = New System.Drawing.Size(114, 21)
        Me.lbl_CurrentModuleID.TabIndex = 4
        Me.lbl_CurrentModuleID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CurrentModuleVersionDesc
        '
        Me.lbl_CurrentModuleVersionDesc.AutoSize = True
        Me.lbl_CurrentModuleVersionDesc.Location = New System.Drawing.Point(137, 119)
        Me.lbl_CurrentModuleVersionDesc.Name = "lbl_CurrentModuleVersionDesc"
        Me.lbl_CurrentModuleVersionDesc.Size = New System.Drawing.Size(117, 13)
        Me.lbl_CurrentModuleVersionDesc.TabIndex = 1
        Me.lbl_CurrentModuleVersionDesc.Text = "Current Module Version"
        '
        'lbl_CurrentModuleVersion
        '
        Me.lbl_CurrentModuleVersion.BackColor = System.Drawing.Color.White
        Me.lbl_CurrentModuleVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CurrentModuleVersion.Location = New System.Drawing.Point(140, 132)
        Me.lbl_CurrentModuleVersion.Name = "lbl_CurrentModuleVersion"
        Me.lbl_CurrentModuleVersion.Size = New System.Drawing.Size(114, 21)
        Me.lbl_CurrentModuleVersion.TabIndex = 4
        Me.lbl_CurrentModuleVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CurrentlyConnectedModule
        '
        Me.lbl_CurrentlyConnectedModule.BackColor = System.Drawing.Color.White
        Me.lbl_CurrentlyConnectedModule.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CurrentlyConnectedModule.Location = New System.Drawing.Point(20, 162)
        Me.lbl_CurrentlyConnectedModule.Name = "lbl_CurrentlyConnectedModule"
        Me.lbl_CurrentlyConnectedModule.Size = New System.Drawing.Size(234, 21)
        Me.lbl_CurrentlyConnectedModule.TabIndex = 1
        Me.lbl_CurrentlyConnectedModule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CurrentRect
        '
        Me.lbl_CurrentRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CurrentRect.Location = New System.Drawing.Point(13, 65)
        Me.lbl_CurrentRect.Name = "lbl_CurrentRect"
        Me.lbl_CurrentRect.Size = New System.Drawing.Size(654, 131)
        Me.lbl_CurrentRect.TabIndex = 1
        '
        'lbl_DesiredRect
        '
        Me.lbl_DesiredRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DesiredRect.Location = New System.Drawing.Point(13, 210)
        Me.lbl_DesiredRect.Name = "lbl_DesiredRect"
        Me.lbl_DesiredRect.Size = New System.Drawing.Size(654, 140)
        Me.lbl_DesiredRect.TabIndex = 1
        '
        'lbl_DesiredHeadline
        '
        Me.lbl_DesiredHeadline.AutoSize = True
        Me.lbl_DesiredHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DesiredHeadline.Location = New System.Drawing.Point(17, 203)
        Me.lbl_DesiredHeadline.Name = "lbl_DesiredHeadline"
        Me.lbl_DesiredHeadline.Size = New System.Drawing.Size(174, 13)
        Me.lbl_DesiredHeadline.TabIndex = 1
        Me.lbl_DesiredHeadline.Text = "Desired Module Configuration"
        '
        'lbl_CurrentHeadline
        '
        Me.lbl_CurrentHeadline.AutoSize = True
        Me.lbl_CurrentHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CurrentHeadline.Location = New System.Drawing.Point(17, 58)
        Me.lbl_CurrentHeadline.Name = "lbl_CurrentHeadline"
        Me.lbl_CurrentHeadline.Size = New System.Drawing.Size(243, 13)
        Me.lbl_CurrentHeadline.TabIndex = 1
        Me.lbl_CurrentHeadline.Text = "Current Module Configuration (Read Only)"
        '
        'lbl_Offset_ADC1
        '
        Me.lbl_Offset_ADC1.BackColor = System.Drawing.Color.White
        Me.lbl_Offset_ADC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Offset_ADC1.Location = New System.Drawing.Point(75, 465)
        Me.lbl_Offset_ADC1.Name = "lbl_Offset_ADC1"
        Me.lbl_Offset_ADC1.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Offset_ADC1.TabIndex = 1
        Me.lbl_Offset_ADC1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Gain_ADC1
        '
        Me.lbl_Gain_ADC1.BackColor = System.Drawing.Color.White
        Me.lbl_Gain_ADC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Gain_ADC1.Location = New System.Drawing.Point(75, 489)
        Me.lbl_Gain_ADC1.Name = "lbl_Gain_ADC1"
        Me.lbl_Gain_ADC1.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Gain_ADC1.TabIndex = 1
        Me.lbl_Gain_ADC1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ReferenceVoltage
        '
        Me.lbl_ReferenceVoltage.AutoSize = True
        Me.lbl_ReferenceVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReferenceVoltage.Location = New System.Drawing.Point(73, 541)
        Me.lbl_ReferenceVoltage.Name = "lbl_ReferenceVoltage"
        Me.lbl_ReferenceVoltage.Size = New System.Drawing.Size(95, 13)
        Me.lbl_ReferenceVoltage.TabIndex = 563
        Me.lbl_ReferenceVoltage.Text = "Reference voltage"
        '
        'lbl_ReferenceVoltageV
        '
        Me.lbl_ReferenceVoltageV.AutoSize = True
        Me.lbl_ReferenceVoltageV.Location = New System.Drawing.Point(126, 563)
        Me.lbl_ReferenceVoltageV.Name = "lbl_ReferenceVoltageV"
        Me.lbl_ReferenceVoltageV.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ReferenceVoltageV.TabIndex = 562
        Me.lbl_ReferenceVoltageV.Text = "V"
        '
        'tbo_ReferenceVoltage
        '
        Me.tbo_ReferenceVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ReferenceVoltage.Location = New System.Drawing.Point(75, 559)
        Me.tbo_ReferenceVoltage.Name = "tbo_ReferenceVoltage"
        Me.tbo_ReferenceVoltage.Size = New System.Drawing.Size(49, 20)
        Me.tbo_ReferenceVoltage.TabIndex = 561
        Me.tbo_ReferenceVoltage.Text = "5,00"
        Me.tbo_ReferenceVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CalibrationRect
        '
        Me.lbl_CalibrationRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CalibrationRect.Location = New System.Drawing.Point(13, 364)
        Me.lbl_CalibrationRect.Name = "lbl_CalibrationRect"
        Me.lbl_CalibrationRect.Size = New System.Drawing.Size(654, 268)
        Me.lbl_CalibrationRect.TabIndex = 1
        '
        'lbl_CalibartionHeadline
        '
        Me.lbl_CalibartionHeadline.AutoSize = True
        Me.lbl_CalibartionHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalibartionHeadline.Location = New System.Drawing.Point(17, 357)
        Me.lbl_CalibartionHeadline.Name = "lbl_CalibartionHeadline"
        Me.lbl_CalibartionHeadline.Size = New System.Drawing.Size(313, 13)
        Me.lbl_CalibartionHeadline.TabIndex = 1
        Me.lbl_CalibartionHeadline.Text = "ADC Module Calibration (on SPI Port 3 and/or 4 only!)"
        '
        'lbl_Offset_ADCx
        '
        Me.lbl_Offset_ADCx.AutoSize = True
        Me.lbl_Offset_ADCx.Location = New System.Drawing.Point(17, 469)
        Me.lbl_Offset_ADCx.Name = "lbl_Offset_ADCx"
        Me.lbl_Offset_ADCx.Size = New System.Drawing.Size(40, 13)
        Me.lbl_Offset_ADCx.TabIndex = 1
        Me.lbl_Offset_ADCx.Text = "Offsets"
        '
        'lbl_Gains_ADCx
        '
        Me.lbl_Gains_ADCx.AutoSize = True
        Me.lbl_Gains_ADCx.Location = New System.Drawing.Point(17, 493)
        Me.lbl_Gains_ADCx.Name = "lbl_Gains_ADCx"
        Me.lbl_Gains_ADCx.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Gains_ADCx.TabIndex = 1
        Me.lbl_Gains_ADCx.Text = "Gains"
        '
        'lbl_ADC1
        '
        Me.lbl_ADC1.AutoSize = True
        Me.lbl_ADC1.Location = New System.Drawing.Point(73, 381)
        Me.lbl_ADC1.Name = "lbl_ADC1"
        Me.lbl_ADC1.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ADC1.TabIndex = 1
        Me.lbl_ADC1.Text = "ADC1"
        '
        'lbl_ADC2
        '
        Me.lbl_ADC2.AutoSize = True
        Me.lbl_ADC2.Location = New System.Drawing.Point(149, 381)
        Me.lbl_ADC2.Name = "lbl_ADC2"
        Me.lbl_ADC2.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ADC2.TabIndex = 1
        Me.lbl_ADC2.Text = "ADC2"
        '
        'lbl_ADC3
        '
        Me.lbl_ADC3.AutoSize = True
        Me.lbl_ADC3.Location = New System.Drawing.Point(225, 381)
        Me.lbl_ADC3.Name = "lbl_ADC3"
        Me.lbl_ADC3.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ADC3.TabIndex = 1
        Me.lbl_ADC3.Text = "ADC3"
        '
        'lbl_ADC4
        '
        Me.lbl_ADC4.AutoSize = True
        Me.lbl_ADC4.Location = New System.Drawing.Point(301, 381)
        Me.lbl_ADC4.Name = "lbl_ADC4"
        Me.lbl_ADC4.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ADC4.TabIndex = 1
        Me.lbl_ADC4.Text = "ADC4"
        '
        'lbl_LiveView_ADCx
        '
        Me.lbl_LiveView_ADCx.AutoSize = True
        Me.lbl_LiveView_ADCx.Location = New System.Drawing.Point(17, 381)
        Me.lbl_LiveView_ADCx.Name = "lbl_LiveView_ADCx"
        Me.lbl_LiveView_ADCx.Size = New System.Drawing.Size(53, 13)
        Me.lbl_LiveView_ADCx.TabIndex = 1
        Me.lbl_LiveView_ADCx.Text = "Live View"
        '
        'lbl_LiveView_RawADC1
        '
        Me.lbl_LiveView_RawADC1.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_RawADC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_RawADC1.Location = New System.Drawing.Point(75, 398)
        Me.lbl_LiveView_RawADC1.Name = "lbl_LiveView_RawADC1"
        Me.lbl_LiveView_RawADC1.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_RawADC1.TabIndex = 1
        Me.lbl_LiveView_RawADC1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LiveView_RawADC2
        '
        Me.lbl_LiveView_RawADC2.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_RawADC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_RawADC2.Location = New System.Drawing.Point(151, 398)
        Me.lbl_LiveView_RawADC2.Name = "lbl_LiveView_RawADC2"
        Me.lbl_LiveView_RawADC2.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_RawADC2.TabIndex = 1
        Me.lbl_LiveView_RawADC2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LiveView_RawADC3
        '
        Me.lbl_LiveView_RawADC3.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_RawADC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_RawADC3.Location = New System.Drawing.Point(227, 398)
        Me.lbl_LiveView_RawADC3.Name = "lbl_LiveView_RawADC3"
        Me.lbl_LiveView_RawADC3.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_RawADC3.TabIndex = 1
        Me.lbl_LiveView_RawADC3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LiveView_RawADC4
        '
        Me.lbl_LiveView_RawADC4.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_RawADC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_RawADC4.Location = New System.Drawing.Point(303, 398)
        Me.lbl_LiveView_RawADC4.Name = "lbl_LiveView_RawADC4"
        Me.lbl_LiveView_RawADC4.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_RawADC4.TabIndex = 1
        Me.lbl_LiveView_RawADC4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_LiveView_ADCx
        '
        Me.chk_LiveView_ADCx.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_LiveView_ADCx.Location = New System.Drawing.Point(382, 397)
        Me.chk_LiveView_ADCx.Name = "chk_LiveView_ADCx"
        Me.chk_LiveView_ADCx.Size = New System.Drawing.Size(75, 46)
        Me.chk_LiveView_ADCx.TabIndex = 564
        Me.chk_LiveView_ADCx.Text = "Live View Disabled"
        Me.chk_LiveView_ADCx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_LiveView_ADCx.UseVisualStyleBackColor = True
        '
        'btn_ReadOffsetsGains
        '
        Me.btn_ReadOffsetsGains.Location = New System.Drawing.Point(382, 527)
        Me.btn_ReadOffsetsGains.Name = "btn_ReadOffsetsGains"
        Me.btn_ReadOffsetsGains.Size = New System.Drawing.Size(75, 53)
        Me.btn_ReadOffsetsGains.TabIndex = 3
        Me.btn_ReadOffsetsGains.Text = "Read Offset/Gain"
        Me.btn_ReadOffsetsGains.UseVisualStyleBackColor = True
        '
        'chk_16xAverage_ADC
        '
        Me.chk_16xAverage_ADC.AutoSize = True
        Me.chk_16xAverage_ADC.Location = New System.Drawing.Point(130, 516)
        Me.chk_16xAverage_ADC.Name = "chk_16xAverage_ADC"
        Me.chk_16xAverage_ADC.Size = New System.Drawing.Size(15, 14)
        Me.chk_16xAverage_ADC.TabIndex = 565
        Me.chk_16xAverage_ADC.UseVisualStyleBackColor = True
        '
        'lbl_16xAverage_ADCx
        '
        Me.lbl_16xAverage_ADCx.AutoSize = True
        Me.lbl_16xAverage_ADCx.Location = New System.Drawing.Point(17, 517)
        Me.lbl_16xAverage_ADCx.Name = "lbl_16xAverage_ADCx"
        Me.lbl_16xAverage_ADCx.Size = New System.Drawing.Size(67, 13)
        Me.lbl_16xAverage_ADCx.TabIndex = 1
        Me.lbl_16xAverage_ADCx.Text = "16x Average"
        '
        'lbl_Gain_ADC4
        '
        Me.lbl_Gain_ADC4.BackColor = System.Drawing.Color.White
        Me.lbl_Gain_ADC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Gain_ADC4.Location = New System.Drawing.Point(303, 489)
        Me.lbl_Gain_ADC4.Name = "lbl_Gain_ADC4"
        Me.lbl_Gain_ADC4.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Gain_ADC4.TabIndex = 1
        Me.lbl_Gain_ADC4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Gain_ADC3
        '
        Me.lbl_Gain_ADC3.BackColor = System.Drawing.Color.White
        Me.lbl_Gain_ADC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Gain_ADC3.Location = New System.Drawing.Point(227, 489)
        Me.lbl_Gain_ADC3.Name = "lbl_Gain_ADC3"
        Me.lbl_Gain_ADC3.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Gain_ADC3.TabIndex = 1
        Me.lbl_Gain_ADC3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Gain_ADC2
        '
        Me.lbl_Gain_ADC2.BackColor = System.Drawing.Color.White
        Me.lbl_Gain_ADC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Gain_ADC2.Location = New System.Drawing.Point(151, 489)
        Me.lbl_Gain_ADC2.Name = "lbl_Gain_ADC2"
        Me.lbl_Gain_ADC2.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Gain_ADC2.TabIndex = 1
        Me.lbl_Gain_ADC2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Offset_ADC4
        '
        Me.lbl_Offset_ADC4.BackColor = System.Drawing.Color.White
        Me.lbl_Offset_ADC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Offset_ADC4.Location = New System.Drawing.Point(303, 465)
        Me.lbl_Offset_ADC4.Name = "lbl_Offset_ADC4"
        Me.lbl_Offset_ADC4.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Offset_ADC4.TabIndex = 1
        Me.lbl_Offset_ADC4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Offset_ADC3
        '
        Me.lbl_Offset_ADC3.BackColor = System.Drawing.Color.White
        Me.lbl_Offset_ADC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Offset_ADC3.Location = New System.Drawing.Point(227, 465)
        Me.lbl_Offset_ADC3.Name = "lbl_Offset_ADC3"
        Me.lbl_Offset_ADC3.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Offset_ADC3.TabIndex = 1
        Me.lbl_Offset_ADC3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Offset_ADC2
        '
        Me.lbl_Offset_ADC2.BackColor = System.Drawing.Color.White
        Me.lbl_Offset_ADC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Offset_ADC2.Location = New System.Drawing.Point(151, 465)
        Me.lbl_Offset_ADC2.Name = "lbl_Offset_ADC2"
        Me.lbl_Offset_ADC2.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Offset_ADC2.TabIndex = 1
        Me.lbl_Offset_ADC2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Offset_ADCs_Programmed
        '
        Me.lbl_Offset_ADCs_Programmed.BackColor = System.Drawing.Color.White
        Me.lbl_Offset_ADCs_Programmed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Offset_ADCs_Programmed.Location = New System.Drawing.Point(227, 557)
        Me.lbl_Offset_ADCs_Programmed.Name = "lbl_Offset_ADCs_Programmed"
        Me.lbl_Offset_ADCs_Programmed.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Offset_ADCs_Programmed.TabIndex = 1
        Me.lbl_Offset_ADCs_Programmed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Gain_ADCs_Programmed
        '
        Me.lbl_Gain_ADCs_Programmed.BackColor = System.Drawing.Color.White
        Me.lbl_Gain_ADCs_Programmed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Gain_ADCs_Programmed.Location = New System.Drawing.Point(303, 557)
        Me.lbl_Gain_ADCs_Programmed.Name = "lbl_Gain_ADCs_Programmed"
        Me.lbl_Gain_ADCs_Programmed.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Gain_ADCs_Programmed.TabIndex = 1
        Me.lbl_Gain_ADCs_Programmed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_OffsetsGainsMeasured_Desc
        '
        Me.lbl_OffsetsGainsMeasured_Desc.AutoSize = True
        Me.lbl_OffsetsGainsMeasured_Desc.Location = New System.Drawing.Point(379, 481)
        Me.lbl_OffsetsGainsMeasured_Desc.Name = "lbl_OffsetsGainsMeasured_Desc"
        Me.lbl_OffsetsGainsMeasured_Desc.Size = New System.Drawing.Size(54, 13)
        Me.lbl_OffsetsGainsMeasured_Desc.TabIndex = 1
        Me.lbl_OffsetsGainsMeasured_Desc.Text = "Measured"
        '
        'lbl_OffsetsGainsMeasured_Line1
        '
        Me.lbl_OffsetsGainsMeasured_Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OffsetsGainsMeasured_Line1.Location = New System.Drawing.Point(376, 465)
        Me.lbl_OffsetsGainsMeasured_Line1.Name = "lbl_OffsetsGainsMeasured_Line1"
        Me.lbl_OffsetsGainsMeasured_Line1.Size = New System.Drawing.Size(1, 45)
        Me.lbl_OffsetsGainsMeasured_Line1.TabIndex = 1
        '
        'lbl_Offset_ADCs_Programmed_Desc
        '
        Me.lbl_Offset_ADCs_Programmed_Desc.AutoSize = True
        Me.lbl_Offset_ADCs_Programmed_Desc.Location = New System.Drawing.Point(225, 544)
        Me.lbl_Offset_ADCs_Programmed_Desc.Name = "lbl_Offset_ADCs_Programmed_Desc"
        Me.lbl_Offset_ADCs_Programmed_Desc.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Offset_ADCs_Programmed_Desc.TabIndex = 1
        Me.lbl_Offset_ADCs_Programmed_Desc.Text = "Offset"
        '
        'lbl_Gain_ADCs_Programmed_Desc
        '
        Me.lbl_Gain_ADCs_Programmed_Desc.AutoSize = True
        Me.lbl_Gain_ADCs_Programmed_Desc.Location = New System.Drawing.Point(301, 544)
        Me.lbl_Gain_ADCs_Programmed_Desc.Name = "lbl_Gain_ADCs_Programmed_Desc"
        Me.lbl_Gain_ADCs_Programmed_Desc.Size = New System.Drawing.Size(29, 13)
        Me.lbl_Gain_ADCs_Programmed_Desc.TabIndex = 1
        Me.lbl_Gain_ADCs_Programmed_Desc.Text = "Gain"
        '
        'lbl_OffsetGainProgrammed_Desc
        '
        Me.lbl_OffsetGainProgrammed_Desc.AutoSize = True
        Me.lbl_OffsetGainProgrammed_Desc.Location = New System.Drawing.Point(225, 527)
        Me.lbl_OffsetGainProgrammed_Desc.Name = "lbl_OffsetGainProgrammed_Desc"
        Me.lbl_OffsetGainProgrammed_Desc.Size = New System.Drawing.Size(66, 13)
        Me.lbl_OffsetGainProgrammed_Desc.TabIndex = 1
        Me.lbl_OffsetGainProgrammed_Desc.Text = "Programmed"
        '
        'lbl_OffsetGainProgrammed_Line1
        '
        Me.lbl_OffsetGainProgrammed_Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OffsetGainProgrammed_Line1.Location = New System.Drawing.Point(228, 542)
        Me.lbl_OffsetGainProgrammed_Line1.Name = "lbl_OffsetGainProgrammed_Line1"
        Me.lbl_OffsetGainProgrammed_Line1.Size = New System.Drawing.Size(145, 1)
        Me.lbl_OffsetGainProgrammed_Line1.TabIndex = 566
        '
        'lbl_LiveView_CorrectedADC4
        '
        Me.lbl_LiveView_CorrectedADC4.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_CorrectedADC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_CorrectedADC4.Location = New System.Drawing.Point(303, 422)
        Me.lbl_LiveView_CorrectedADC4.Name = "lbl_LiveView_CorrectedADC4"
        Me.lbl_LiveView_CorrectedADC4.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_CorrectedADC4.TabIndex = 570
        Me.lbl_LiveView_CorrectedADC4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LiveView_CorrectedADC3
        '
        Me.lbl_LiveView_CorrectedADC3.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_CorrectedADC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_CorrectedADC3.Location = New System.Drawing.Point(227, 422)
        Me.lbl_LiveView_CorrectedADC3.Name = "lbl_LiveView_CorrectedADC3"
        Me.lbl_LiveView_CorrectedADC3.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_CorrectedADC3.TabIndex = 571
        Me.lbl_LiveView_CorrectedADC3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LiveView_CorrectedADC2
        '
        Me.lbl_LiveView_CorrectedADC2.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_CorrectedADC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_CorrectedADC2.Location = New System.Drawing.Point(151, 422)
        Me.lbl_LiveView_CorrectedADC2.Name = "lbl_LiveView_CorrectedADC2"
        Me.lbl_LiveView_CorrectedADC2.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_CorrectedADC2.TabIndex = 568
        Me.lbl_LiveView_CorrectedADC2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LiveView_CorrectedADC1
        '
        Me.lbl_LiveView_CorrectedADC1.BackColor = System.Drawing.Color.White
        Me.lbl_LiveView_CorrectedADC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LiveView_CorrectedADC1.Location = New System.Drawing.Point(75, 422)
        Me.lbl_LiveView_CorrectedADC1.Name = "lbl_LiveView_CorrectedADC1"
        Me.lbl_LiveView_CorrectedADC1.Size = New System.Drawing.Size(70, 21)
        Me.lbl_LiveView_CorrectedADC1.TabIndex = 569
        Me.lbl_LiveView_CorrectedADC1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCRawValues
        '
        Me.lbl_ADCRawValues.AutoSize = True
        Me.lbl_ADCRawValues.Location = New System.Drawing.Point(17, 402)
        Me.lbl_ADCRawValues.Name = "lbl_ADCRawValues"
        Me.lbl_ADCRawValues.Size = New System.Drawing.Size(29, 13)
        Me.lbl_ADCRawValues.TabIndex = 1
        Me.lbl_ADCRawValues.Text = "Raw"
        '
        'lbl_ADCCorrectedValues
        '
        Me.lbl_ADCCorrectedValues.AutoSize = True
        Me.lbl_ADCCorrectedValues.Location = New System.Drawing.Point(17, 426)
        Me.lbl_ADCCorrectedValues.Name = "lbl_ADCCorrectedValues"
        Me.lbl_ADCCorrectedValues.Size = New System.Drawing.Size(53, 13)
        Me.lbl_ADCCorrectedValues.TabIndex = 1
        Me.lbl_ADCCorrectedValues.Text = "Corrected"
        '
        'lbl_Hint
        '
        Me.lbl_Hint.Location = New System.Drawing.Point(469, 381)
        Me.lbl_Hint.Name = "lbl_Hint"
        Me.lbl_Hint.Size = New System.Drawing.Size(180, 98)
        Me.lbl_Hint.TabIndex = 1
        Me.lbl_Hint.Text = "Hint:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To carry out the module calibration, it is necessary that a d" & _
            "evice configuration has been loaded, the parameters have been written to the tar" & _
            "get system and the device status can be read."
        '
        'chk_CalibrateWithSingleChannel1
        '
        Me.chk_CalibrateWithSingleChannel1.AutoSize = True
        Me.chk_CalibrateWithSingleChannel1.Location = New System.Drawing.Point(75, 446)
        Me.chk_CalibrateWithSingleChannel1.Name = "chk_CalibrateWithSingleChannel1"
        Me.chk_CalibrateWithSingleChannel1.Size = New System.Drawing.Size(247, 17)
        Me.chk_CalibrateWithSingleChannel1.TabIndex = 565
        Me.chk_CalibrateWithSingleChannel1.Text = "Only use ADC channel 1 for calibration (debug)"
        Me.chk_CalibrateWithSingleChannel1.UseVisualStyleBackColor = True
        '
        'lbl_Hint2
        '
        Me.lbl_Hint2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hint2.ForeColor = System.Drawing.Color.Red
        Me.lbl_Hint2.Location = New System.Drawing.Point(466, 473)
        Me.lbl_Hint2.Name = "lbl_Hint2"
        Me.lbl_Hint2.Size = New System.Drawing.Size(180, 39)
        Me.lbl_Hint2.TabIndex = 572
        Me.lbl_Hint2.Text = "The MFU must be switched to ""Local"" mode!"
        '
        'MyOwnProgressBar
        '
        Me.MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MyOwnProgressBar.Location = New System.Drawing.Point(22, 599)
        Me.MyOwnProgressBar.Name = "MyOwnProgressBar"
        Me.MyOwnProgressBar.Size = New System.Drawing.Size(437, 23)
        Me.MyOwnProgressBar.TabIndex = 567
        Me.MyOwnProgressBar.Text = "MyOwnProgressBar"
        '
        'rdo_FSP017_WriteComplete
        '
        Me.rdo_FSP017_WriteComplete.AutoCheck = False
        Me.rdo_FSP017_WriteComplete.AutoSize = True
        Me.rdo_FSP017_WriteComplete.Enabled = False
        Me.rdo_FSP017_WriteComplete.Location = New System.Drawing.Point(475, 560)
        Me.rdo_FSP017_WriteComplete.Name = "rdo_FSP017_WriteComplete"
        Me.rdo_FSP017_WriteComplete.Size = New System.Drawing.Size(96, 17)
        Me.rdo_FSP017_WriteComplete.TabIndex = 580
        Me.rdo_FSP017_WriteComplete.Text = "Write complete"
        Me.rdo_FSP017_WriteComplete.UseVisualStyleBackColor = True
        '
        'rdo_FSP017_ReadComplete
        '
        Me.rdo_FSP017_ReadComplete.AutoCheck = False
        Me.rdo_FSP017_ReadComplete.AutoSize = True
        Me.rdo_FSP017_ReadComplete.Enabled = False
        Me.rdo_FSP017_ReadComplete.Location = New System.Drawing.Point(475, 580)
        Me.rdo_FSP017_ReadComplete.Name = "rdo_FSP017_ReadComplete"
        Me.rdo_FSP017_ReadComplete.Size = New System.Drawing.Size(97, 17)
        Me.rdo_FSP017_ReadComplete.TabIndex = 581
        Me.rdo_FSP017_ReadComplete.Text = "Read complete"
        Me.rdo_FSP017_ReadComplete.UseVisualStyleBackColor = True
        '
        'rdo_FSP017_TriggerConditionDetected
        '
        Me.rdo_FSP017_TriggerConditionDetected.AutoCheck = False
        Me.rdo_FSP017_TriggerConditionDetected.AutoSize = True
        Me.rdo_FSP017_TriggerConditionDetected.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdo_FSP017_TriggerConditionDetected.Enabled = False
        Me.rdo_FSP017_TriggerConditionDetected.Location = New System.Drawing.Point(475, 540)
        Me.rdo_FSP017_TriggerConditionDetected.Name = "rdo_FSP017_TriggerConditionDetected"
        Me.rdo_FSP017_TriggerConditionDetected.Size = New System.Drawing.Size(149, 17)
        Me.rdo_FSP017_TriggerConditionDetected.TabIndex = 582
        Me.rdo_FSP017_TriggerConditionDetected.Text = "Trigger condition detected"
        Me.rdo_FSP017_TriggerConditionDetected.UseVisualStyleBackColor = True
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(473, 520)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 578
        Me.lbl_Status.Text = "Status"
        Me.lbl_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Status_Rect
        '
        Me.lbl_Status_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Status_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Status_Rect.Location = New System.Drawing.Point(469, 527)
        Me.lbl_Status_Rect.Name = "lbl_Status_Rect"
        Me.lbl_Status_Rect.Size = New System.Drawing.Size(180, 95)
        Me.lbl_Status_Rect.TabIndex = 579
        '
        'lbl_NumberOfMeasuredValues
        '
        Me.lbl_NumberOfMeasuredValues.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_NumberOfMeasuredValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NumberOfMeasuredValues.Location = New System.Drawing.Point(587, 598)
        Me.lbl_NumberOfMeasuredValues.Name = "lbl_NumberOfMeasuredValues"
        Me.lbl_NumberOfMeasuredValues.Size = New System.Drawing.Size(57, 20)
        Me.lbl_NumberOfMeasuredValues.TabIndex = 584
        Me.lbl_NumberOfMeasuredValues.Text = "0"
        Me.lbl_NumberOfMeasuredValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NumberOfValues
        '
        Me.lbl_NumberOfValues.AutoSize = True
        Me.lbl_NumberOfValues.Location = New System.Drawing.Point(472, 602)
        Me.lbl_NumberOfValues.Name = "lbl_NumberOfValues"
        Me.lbl_NumberOfValues.Size = New System.Drawing.Size(109, 13)
        Me.lbl_NumberOfValues.TabIndex = 583
        Me.lbl_NumberOfValues.Text = "Number of values (fix)"
        '
        'frm_ExciteSPIModulesADV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 637)
        Me.Controls.Add(Me.lbl_NumberOfMeasuredValues)
        Me.Controls.Add(Me.lbl_NumberOfValues)
        Me.Controls.Add(Me.rdo_FSP017_WriteComplete)
        Me.Controls.Add(Me.rdo_FSP017_ReadComplete)
        Me.Controls.Add(Me.rdo_FSP017_TriggerConditionDetected)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.lbl_Status_Rect)
        Me.Controls.Add(Me.lbl_Hint2)
        Me.Controls.Add(Me.lbl_LiveView_CorrectedADC4)
        Me.Controls.Add(Me.lbl_LiveView_CorrectedADC3)
        Me.Controls.Add(Me.lbl_LiveView_CorrectedADC2)
        Me.Controls.Add(Me.lbl_LiveView_CorrectedADC1)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.lbl_OffsetGainProgrammed_Line1)
        Me.Controls.Add(Me.chk_CalibrateWithSingleChannel1)
        Me.Controls.Add(Me.chk_16xAverage_ADC)
        Me.Controls.Add(Me.chk_LiveView_ADCx)
        Me.Controls.Add(Me.lbl_ReferenceVoltage)
        Me.Controls.Add(Me.lbl_ReferenceVoltageV)
        Me.Controls.Add(Me.tbo_ReferenceVoltage)
        Me.Controls.Add(Me.rdo_IncommingTripLineFromSPI)
        Me.Controls.Add(Me.rdo_SlaveConnected)
        Me.Controls.Add(Me.rdo_SPIPortBusy)
        Me.Controls.Add(Me.rdo_EEPROMWriteInProgress)
        Me.Controls.Add(Me.tbo_EEPROMDataToWrite)
        Me.Controls.Add(Me.tbo_DesiredModuleVersion)
        Me.Controls.Add(Me.lbl_CurrentModuleVersion)
        Me.Controls.Add(Me.lbl_CurrentModuleID)
        Me.Controls.Add(Me.lbl_SerialNumber)
        Me.Controls.Add(Me.btn_ReadOffsetsGains)
        Me.Controls.Add(Me.btn_Calibrate)
        Me.Controls.Add(Me.btn_Write)
        Me.Controls.Add(Me.btn_Read)
        Me.Controls.Add(Me.lbl_SPIPortDesc)
        Me.Controls.Add(Me.lbl_ModuleNrDesc)
        Me.Controls.Add(Me.cbo_SPIPort)
        Me.Controls.Add(Me.cbo_ModuleNr)
        Me.Controls.Add(Me.lbl_DesiredModuleVersionDesc)
        Me.Controls.Add(Me.lbl_CurrentlyConnectedModule)
        Me.Controls.Add(Me.lbl_Gain_ADC2)
        Me.Controls.Add(Me.lbl_Gain_ADC3)
        Me.Controls.Add(Me.lbl_Gain_ADCs_Programmed)
        Me.Controls.Add(Me.lbl_Offset_ADCs_Programmed)
        Me.Controls.Add(Me.lbl_Gain_ADC4)
        Me.Controls.Add(Me.lbl_Offset_ADC4)
        Me.Controls.Add(Me.lbl_Offset_ADC3)
        Me.Controls.Add(Me.lbl_Gain_ADC1)
        Me.Controls.Add(Me.lbl_Offset_ADC2)
        Me.Controls.Add(Me.lbl_LiveView_RawADC4)
        Me.Controls.Add(Me.lbl_LiveView_RawADC3)
        Me.Controls.Add(Me.lbl_LiveView_RawADC2)
        Me.Controls.Add(Me.lbl_LiveView_RawADC1)
        Me.Controls.Add(Me.lbl_Offset_ADC1)
        Me.Controls.Add(Me.lbl_DesiredConnectedModule)
        Me.Controls.Add(Me.lbl_OffsetsGainsMeasured_Line1)
        Me.Controls.Add(Me.lbl_Gain_ADCs_Programmed_Desc)
        Me.Controls.Add(Me.lbl_Offset_ADCs_Programmed_Desc)
        Me.Controls.Add(Me.lbl_Hint)
        Me.Controls.Add(Me.lbl_OffsetGainProgrammed_Desc)
        Me.Controls.Add(Me.lbl_OffsetsGainsMeasured_Desc)
        Me.Controls.Add(Me.lbl_EEPROMDataToWriteDesc)
        Me.Controls.Add(Me.lbl_EEPROMWriteAddressDesc)
        Me.Controls.Add(Me.lbl_CurrentModuleVersionDesc)
        Me.Controls.Add(Me.lbl_StatusDesc)
        Me.Controls.Add(Me.lbl_CurrentModuleIDDesc)
        Me.Controls.Add(Me.lbl_CurrentHeadline)
        Me.Controls.Add(Me.lbl_CalibartionHeadline)
        Me.Controls.Add(Me.lbl_DesiredHeadline)
        Me.Controls.Add(Me.lbl_16xAverage_ADCx)
        Me.Controls.Add(Me.lbl_Gains_ADCx)
        Me.Controls.Add(Me.lbl_ADC4)
        Me.Controls.Add(Me.lbl_ADC3)
        Me.Controls.Add(Me.lbl_ADC2)
        Me.Controls.Add(Me.lbl_ADC1)
        Me.Controls.Add(Me.lbl_ADCCorrectedValues)
        Me.Controls.Add(Me.lbl_ADCRawValues)
        Me.Controls.Add(Me.lbl_LiveView_ADCx)
        Me.Controls.Add(Me.lbl_Offset_ADCx)
        Me.Controls.Add(Me.lbl_DesiredModuleIDDesc)
        Me.Controls.Add(Me.lbl_SerialNumberDesc)
        Me.Controls.Add(Me.lbl_USINrDesc)
        Me.Controls.Add(Me.cbo_EEPROMWriteAddress)
        Me.Controls.Add(Me.cbo_DesiredModuleID)
        Me.Controls.Add(Me.cbo_USINr)
        Me.Controls.Add(Me.lbl_CalibrationRect)
        Me.Controls.Add(Me.lbl_DesiredRect)
        Me.Controls.Add(Me.lbl_CurrentRect)
        Me.Name = "frm_ExciteSPIModulesADV"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
