Namespace Power_Config_Advanced
Partial Class frm_FPGA_QuD_7_0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FPGA_QuD_7_0))
        Me.lbl_ParentFormName = New System.Windows.Forms.Label()
        Me.btn_StartStopFSPDataRecording = New System.Windows.Forms.Button()
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.rbtn_Recording = New System.Windows.Forms.RadioButton()
        Me.muxCtrl_OnExternalBoard_DAC1 = New ACU_Controls.MuxControl()
        Me.muxCtrl_OnExternalBoard_DAC2 = New ACU_Controls.MuxControl()
        Me.muxCtrl_OnExternalBoard_DAC3 = New ACU_Controls.MuxControl()
        Me.muxCtrl_OnExternalBoard_DAC4 = New ACU_Controls.MuxControl()
        Me.btn_OnExternalBoard_DAC1 = New System.Windows.Forms.Button()
        Me.btn_OnExternalBoard_DAC2 = New System.Windows.Forms.Button()
        Me.btn_OnExternalBoard_DAC3 = New System.Windows.Forms.Button()
        Me.btn_OnExternalBoard_DAC4 = New System.Windows.Forms.Button()
        Me.lbl_ExtDAC1 = New System.Windows.Forms.Label()
        Me.lbl_ExtDAC2 = New System.Windows.Forms.Label()
        Me.lbl_ExtDAC3 = New System.Windows.Forms.Label()
        Me.lbl_ExtDAC4 = New System.Windows.Forms.Label()
        Me.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal = New System.Windows.Forms.TextBox()
        Me.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal = New System.Windows.Forms.TextBox()
        Me.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal = New System.Windows.Forms.TextBox()
        Me.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal = New System.Windows.Forms.TextBox()
        Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal = New System.Windows.Forms.Label()
        Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal = New System.Windows.Forms.Label()
        Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal = New System.Windows.Forms.Label()
        Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal = New System.Windows.Forms.Label()
        Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs = New System.Windows.Forms.Button()
        Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel = New System.Windows.Forms.Button()
        Me.btn_OnCarrierBoardDAC1 = New System.Windows.Forms.Button()
        Me.btn_OnCarrierBoardDAC2 = New System.Windows.Forms.Button()
        Me.btn_OnCarrierBoardDAC3 = New System.Windows.Forms.Button()
        Me.btn_OnCarrierBoardDAC4 = New System.Windows.Forms.Button()
        Me.lbl_OnCarrierBoardDAC1 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoardDAC2 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoardDAC3 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoardDAC4 = New System.Windows.Forms.Label()
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig = New System.Windows.Forms.CheckBox()
        Me.btn_OnCarrierBoardDAC1Source = New System.Windows.Forms.Button()
        Me.btn_OnCarrierBoardDAC2Source = New System.Windows.Forms.Button()
        Me.btn_OnCarrierBoardDAC3Source = New System.Windows.Forms.Button()
        Me.btn_OnCarrierBoardDAC4Source = New System.Windows.Forms.Button()
        Me.lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig = New System.Windows.Forms.Label()
        Me.tab_TabControl = New System.Windows.Forms.TabControl()
        Me.tab_TabPage_Environment = New System.Windows.Forms.TabPage()
        Me.pgb_MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar()
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation = New System.Windows.Forms.Button()
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation = New System.Windows.Forms.TextBox()
        Me.lbl_FSP067_SDRAM_Status_Info = New System.Windows.Forms.Label()
        Me.lbl_FSP067_SDRAM_Status_Text = New System.Windows.Forms.Label()
        Me.lbl_FSP067_SDRAM_Status = New System.Windows.Forms.Label()
        Me.lbl_FSP067_FIFO_Status = New System.Windows.Forms.Label()
        Me.lbl_FSP067_FIFO_Status_Info = New System.Windows.Forms.Label()
        Me.lbl_FSP067_FIFO_Status_Text = New System.Windows.Forms.Label()
        Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger = New System.Windows.Forms.Button()
        Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand = New System.Windows.Forms.Button()
        Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand = New System.Windows.Forms.Button()
        Me.btn_Read_FSP067_DataAcquisition_Status = New System.Windows.Forms.Button()
        Me.btn_Read_FSP068_RingBufferData = New System.Windows.Forms.Button()
        Me.btn_Write_FSP066_and_FSP069 = New System.Windows.Forms.Button()
        Me.lbl_FSP069_RAM_LocProCh = New System.Windows.Forms.Label()
        Me.lbl_ReadRingBufferInfo = New System.Windows.Forms.Label()
        Me.lbl_FSP066_preTrigLocNr = New System.Windows.Forms.Label()
        Me.tbo_FSP069_RAM_LocProCh = New System.Windows.Forms.TextBox()
        Me.tbo_FSP066_lbl_FSP066_preTrigLocNr = New System.Windows.Forms.TextBox()
        Me.lbl_RAM_Depth_Info = New System.Windows.Forms.Label()
        Me.lbl_FSP066_nrSkippableValues = New System.Windows.Forms.Label()
        Me.tbo_FSP066_nrSkippableValues = New System.Windows.Forms.TextBox()
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable = New System.Windows.Forms.CheckBox()
        Me.lbl_Tripline_n_Selected = New System.Windows.Forms.Label()
        Me.lbl_DataReady_Selected = New System.Windows.Forms.Label()
        Me.lbl_DataInput_CH7 = New System.Windows.Forms.Label()
        Me.lbl_DataInput_CH4 = New System.Windows.Forms.Label()
        Me.lbl_DataInput_CH6 = New System.Windows.Forms.Label()
        Me.lbl_DataInput_CH5 = New System.Windows.Forms.Label()
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource = New System.Windows.Forms.CheckBox()
        Me.btn_DataInput_CH4 = New System.Windows.Forms.Button()
        Me.btn_DataInput_CH0 = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH4 = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH0 = New System.Windows.Forms.Button()
        Me.btn_DataInput_CH5 = New System.Windows.Forms.Button()
        Me.btn_DataInput_CH1 = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH5 = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH1 = New System.Windows.Forms.Button()
        Me.btn_DataInput_CH6 = New System.Windows.Forms.Button()
        Me.btn_DataInput_CH2 = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH6 = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH2 = New System.Windows.Forms.Button()
        Me.btn_DataReady_Selected = New System.Windows.Forms.Button()
        Me.btn_Tripline_n_Selected = New System.Windows.Forms.Button()
        Me.btn_DataInput_CH7 = New System.Windows.Forms.Button()
        Me.btn_DataInput_CH3 = New System.Windows.Forms.Button()
        Me.lbl_DataInput_CH3 = New System.Windows.Forms.Label()
        Me.btn_DataInput_DataReadySource = New System.Windows.Forms.Button()
        Me.btn_DataInput_TriplineSource = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH7 = New System.Windows.Forms.Button()
        Me.btn_DataInputSelectedSource_CH3 = New System.Windows.Forms.Button()
        Me.lbl_DataInput_CH0 = New System.Windows.Forms.Label()
        Me.lbl_DataInput_CH2 = New System.Windows.Forms.Label()
        Me.lbl_DataInput_CH1 = New System.Windows.Forms.Label()
        Me.lbl_DataInputSelectedSource_ = New System.Windows.Forms.Label()
        Me.tab_TabPage_ADCs = New System.Windows.Forms.TabPage()
        Me.lbl_ADC128S002_ActualValue_Label_CH7 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_Label_CH6 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_Label_CH5 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_Label_CH4 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_Label_CH3 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_Label_CH2 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_Label_CH1 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_Label_CH0 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH7 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH6 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH5 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH3 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH2 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH1 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ADC128S002_ActualValue_CH0 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1 = New System.Windows.Forms.Label()
        Me.chk_ADC128S022_RefreshGaugeableValues = New System.Windows.Forms.CheckBox()
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues = New System.Windows.Forms.CheckBox()
        Me.tab_TabPage_DACs = New System.Windows.Forms.TabPage()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2 = New System.Windows.Forms.CheckBox()
        Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP = New System.Windows.Forms.Button()
        Me.lbl_FSP088_BitClrInfo = New System.Windows.Forms.Label()
        Me.lbl_FSP088_BitSetInfo = New System.Windows.Forms.Label()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8 = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP087_BitClrInfo = New System.Windows.Forms.Label()
        Me.lbl_FSP087_BitSetInfo = New System.Windows.Forms.Label()
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1 = New System.Windows.Forms.Label()
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2 = New System.Windows.Forms.Label()
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3 = New System.Windows.Forms.Label()
        Me.lbl_OnCarrierBoardDACxSource = New System.Windows.Forms.Label()
        Me.btn_CalibrateOnCarrierBoardDACs = New System.Windows.Forms.Button()
        Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs = New System.Windows.Forms.Button()
        Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel = New System.Windows.Forms.Button()
        Me.tab_TabPage_IO = New System.Windows.Forms.TabPage()
        Me.btn_FSP084_Read = New System.Windows.Forms.Button()
        Me.lbl_FSP084_BitClrInfo = New System.Windows.Forms.Label()
        Me.lbl_FSP084_BitSetInfo = New System.Windows.Forms.Label()
        Me.lbl_FSP085_BitClrInfo = New System.Windows.Forms.Label()
        Me.lbl_FSP085_BitSetInfo = New System.Windows.Forms.Label()
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP085_QuA_2_QuD_Pin7 = New System.Windows.Forms.Label()
        Me.lbl_FSP085_QuA_2_QuD_Pin6 = New System.Windows.Forms.Label()
        Me.lbl_FSP085_QuA_2_QuD_Pin5 = New System.Windows.Forms.Label()
        Me.lbl_FSP085_QuA_2_QuD_Pin4 = New System.Windows.Forms.Label()
        Me.lbl_FSP085_QuA_2_QuD_Pin3 = New System.Windows.Forms.Label()
        Me.lbl_FSP085_QuA_2_QuD_Pin2 = New System.Windows.Forms.Label()
        Me.lbl_FSP085_QuA_2_QuD_Pin1 = New System.Windows.Forms.Label()
        Me.lbl_FSP085_QuA_2_QuD_Pin0 = New System.Windows.Forms.Label()
        Me.chk_FSP084_QuD_2_QuA_Pin4 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP084_QuD_2_QuA_Pin3 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP084_QuD_2_QuA_Pin2 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP084_QuD_2_QuA_Pin1 = New System.Windows.Forms.CheckBox()
        Me.chk_FSP084_QuD_2_QuA_Pin0 = New System.Windows.Forms.CheckBox()
        Me.tab_TabPage_EEPROM = New System.Windows.Forms.TabPage()
        Me.lbl_WriteEEPROM_Details = New System.Windows.Forms.Label()
        Me.lbl_WriteEEPROM_Headline = New System.Windows.Forms.Label()
        Me.btn_WriteEEPROM = New System.Windows.Forms.Button()
        Me.tab_TabControl.SuspendLayout()
        Me.tab_TabPage_Environment.SuspendLayout()
        Me.tab_TabPage_ADCs.SuspendLayout()
        Me.tab_TabPage_DACs.SuspendLayout()
        Me.tab_TabPage_IO.SuspendLayout()
        Me.tab_TabPage_EEPROM.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_ParentFormName
        '
        Me.lbl_ParentFormName.Location = New System.Drawing.Point(764, 38)
        Me.lbl_ParentFormName.Name = "lbl_ParentFormName"
        Me.lbl_ParentFormName.Size = New System.Drawing.Size(394, 22)
        Me.lbl_ParentFormName.TabIndex = 1
        Me.lbl_ParentFormName.Text = "---"
        Me.lbl_ParentFormName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_StartStopFSPDataRecording
        '
        Me.btn_StartStopFSPDataRecording.Location = New System.Drawing.Point(778, 63)
        Me.btn_StartStopFSPDataRecording.Name = "btn_StartStopFSPDataRecording"
        Me.btn_StartStopFSPDataRecording.Size = New System.Drawing.Size(193, 36)
        Me.btn_StartStopFSPDataRecording.TabIndex = 2
        Me.btn_StartStopFSPDataRecording.Text = "Start/Stop FSP Data Recording of Diagnosis FSP060"
        Me.btn_StartStopFSPDataRecording.UseVisualStyleBackColor = True
        '
        'rbtn_Recording
        '
        Me.rbtn_Recording.AutoSize = True
        Me.rbtn_Recording.Enabled = False
        Me.rbtn_Recording.Location = New System.Drawing.Point(977, 86)
        Me.rbtn_Recording.Name = "rbtn_Recording"
        Me.rbtn_Recording.Size = New System.Drawing.Size(14, 13)
        Me.rbtn_Recording.TabIndex = 3
        Me.rbtn_Recording.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtn_Recording.UseVisualStyleBackColor = True
        '
        'muxCtrl_OnExternalBoard_DAC1
        '
        Me.muxCtrl_OnExternalBoard_DAC1.Location = New System.Drawing.Point(723, 44)
        Me.muxCtrl_OnExternalBoard_DAC1.Name = "muxCtrl_OnExternalBoard_DAC1"
        Me.muxCtrl_OnExternalBoard_DAC1.pbExpandControlButtonVisible = False
        Me.muxCtrl_OnExternalBoard_DAC1.pbInvertedOutputCheckBoxVisible = False
        Me.muxCtrl_OnExternalBoard_DAC1.pbUserChangedControlSettings = False
        Me.muxCtrl_OnExternalBoard_DAC1.piControlLargeWidth = 300
        Me.muxCtrl_OnExternalBoard_DAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxCtrl_OnExternalBoard_DAC1.psControlName = "Multiplexer"
        Me.muxCtrl_OnExternalBoard_DAC1.Size = New System.Drawing.Size(300, 25)
        Me.muxCtrl_OnExternalBoard_DAC1.TabIndex = 143
        '
        'muxCtrl_OnExternalBoard_DAC2
        '
        Me.muxCtrl_OnExternalBoard_DAC2.Location = New System.Drawing.Point(723, 75)
        Me.muxCtrl_OnExternalBoard_DAC2.Name = "muxCtrl_OnExternalBoard_DAC2"
        Me.muxCtrl_OnExternalBoard_DAC2.pbExpandControlButtonVisible = False
        Me.muxCtrl_OnExternalBoard_DAC2.pbInvertedOutputCheckBoxVisible = False
        Me.muxCtrl_OnExternalBoard_DAC2.pbUserChangedControlSettings = False
        Me.muxCtrl_OnExternalBoard_DAC2.piControlLargeWidth = 300
        Me.muxCtrl_OnExternalBoard_DAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxCtrl_OnExternalBoard_DAC2.psControlName = "Multiplexer"
        Me.muxCtrl_OnExternalBoard_DAC2.Size = New System.Drawing.Size(300, 25)
        Me.muxCtrl_OnExternalBoard_DAC2.TabIndex = 143
        '
        'muxCtrl_OnExternalBoard_DAC3
        '
        Me.muxCtrl_OnExternalBoard_DAC3.Location = New System.Drawing.Point(723, 106)
        Me.muxCtrl_OnExternalBoard_DAC3.Name = "muxCtrl_OnExternalBoard_DAC3"
        Me.muxCtrl_OnExternalBoard_DAC3.pbExpandControlButtonVisible = False
        Me.muxCtrl_OnExternalBoard_DAC3.pbInvertedOutputCheckBoxVisible = False
        Me.muxCtrl_OnExternalBoard_DAC3.pbUserChangedControlSettings = False
        Me.muxCtrl_OnExternalBoard_DAC3.piControlLargeWidth = 300
        Me.muxCtrl_OnExternalBoard_DAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxCtrl_OnExternalBoard_DAC3.psControlName = "Multiplexer"
        Me.muxCtrl_OnExternalBoard_DAC3.Size = New System.Drawing.Size(300, 25)
        Me.muxCtrl_OnExternalBoard_DAC3.TabIndex = 143
        '
        'muxCtrl_OnExternalBoard_DAC4
        '
        Me.muxCtrl_OnExternalBoard_DAC4.Location = New System.Drawing.Point(724, 137)
        Me.muxCtrl_OnExternalBoard_DAC4.Name = "muxCtrl_OnExternalBoard_DAC4"
        Me.muxCtrl_OnExternalBoard_DAC4.pbExpandControlButtonVisible = False
        Me.muxCtrl_OnExternalBoard_DAC4.pbInvertedOutputCheckBoxVisible = False
        Me.muxCtrl_OnExternalBoard_DAC4.pbUserChangedControlSettings = False
        Me.muxCtrl_OnExternalBoard_DAC4.piControlLargeWidth = 300
        Me.muxCtrl_OnExternalBoard_DAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxCtrl_OnExternalBoard_DAC4.psControlName = "Multiplexer"
        Me.muxCtrl_OnExternalBoard_DAC4.Size = New System.Drawing.Size(300, 25)
        Me.muxCtrl_OnExternalBoard_DAC4.TabIndex = 143
        '
        'btn_OnExternalBoard_DAC1
        '
        Me.btn_OnExternalBoard_DAC1.Enabled = False
        Me.btn_OnExternalBoard_DAC1.Location = New System.Drawing.Point(1038, 45)
        Me.btn_OnExternalBoard_DAC1.Name = "btn_OnExternalBoard_DAC1"
        Me.btn_OnExternalBoard_DAC1.Size = New System.Drawing.Size(137, 23)
        Me.btn_OnExternalBoard_DAC1.TabIndex = 144
        Me.btn_OnExternalBoard_DAC1.Text = "OnExternalBoard_ DAC1"
        Me.btn_OnExternalBoard_DAC1.UseVisualStyleBackColor = True
        '
        'btn_OnExternalBoard_DAC2
        '
        Me.btn_OnExternalBoard_DAC2.Enabled = False
        Me.btn_OnExternalBoard_DAC2.Location = New System.Drawing.Point(1038, 76)
        Me.btn_OnExternalBoard_DAC2.Name = "btn_OnExternalBoard_DAC2"
        Me.btn_OnExternalBoard_DAC2.Size = New System.Drawing.Size(137, 23)
        Me.btn_OnExternalBoard_DAC2.TabIndex = 144
        Me.btn_OnExternalBoard_DAC2.Text = "OnExternalBoard_ DAC2"
        Me.btn_OnExternalBoard_DAC2.UseVisualStyleBackColor = True
        '
        'btn_OnExternalBoard_DAC3
        '
        Me.btn_OnExternalBoard_DAC3.Enabled = False
        Me.btn_OnExternalBoard_DAC3.Location = New System.Drawing.Point(1038, 107)
        Me.btn_OnExternalBoard_DAC3.Name = "btn_OnExternalBoard_DAC3"
        Me.btn_OnExternalBoard_DAC3.Size = New System.Drawing.Size(137, 23)
        Me.btn_OnExternalBoard_DAC3.TabIndex = 144
        Me.btn_OnExternalBoard_DAC3.Text = "OnExternalBoard_ DAC3"
        Me.btn_OnExternalBoard_DAC3.UseVisualStyleBackColor = True
        '
        'btn_OnExternalBoard_DAC4
        '
        Me.btn_OnExternalBoard_DAC4.Enabled = False
        Me.btn_OnExternalBoard_DAC4.Location = New System.Drawing.Point(1038, 138)
        Me.btn_OnExternalBoard_DAC4.Name = "btn_OnExternalBoard_DAC4"
        Me.btn_OnExternalBoard_DAC4.Size = New System.Drawing.Size(137, 23)
        Me.btn_OnExternalBoard_DAC4.TabIndex = 144
        Me.btn_OnExternalBoard_DAC4.Text = "OnExternalBoard_ DAC4"
        Me.btn_OnExternalBoard_DAC4.UseVisualStyleBackColor = True
        '
        'lbl_ExtDAC1
        '
        Me.lbl_ExtDAC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtDAC1.Location = New System.Drawing.Point(1019, 56)
        Me.lbl_ExtDAC1.Name = "lbl_ExtDAC1"
        Me.lbl_ExtDAC1.Size = New System.Drawing.Size(20, 1)
        Me.lbl_ExtDAC1.TabIndex = 145
        '
        'lbl_ExtDAC2
        '
        Me.lbl_ExtDAC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtDAC2.Location = New System.Drawing.Point(1019, 87)
        Me.lbl_ExtDAC2.Name = "lbl_ExtDAC2"
        Me.lbl_ExtDAC2.Size = New System.Drawing.Size(20, 1)
        Me.lbl_ExtDAC2.TabIndex = 146
        '
        'lbl_ExtDAC3
        '
        Me.lbl_ExtDAC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtDAC3.Location = New System.Drawing.Point(1019, 118)
        Me.lbl_ExtDAC3.Name = "lbl_ExtDAC3"
        Me.lbl_ExtDAC3.Size = New System.Drawing.Size(20, 1)
        Me.lbl_ExtDAC3.TabIndex = 147
        '
        'lbl_ExtDAC4
        '
        Me.lbl_ExtDAC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtDAC4.Location = New System.Drawing.Point(1019, 149)
        Me.lbl_ExtDAC4.Name = "lbl_ExtDAC4"
        Me.lbl_ExtDAC4.Size = New System.Drawing.Size(20, 1)
        Me.lbl_ExtDAC4.TabIndex = 148
        '
        'tbo_FSP070_OnCarriereBoard_DAC1ThrsVal
        '
        Me.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal.Location = New System.Drawing.Point(212, 71)
        Me.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal.Name = "tbo_FSP070_OnCarriereBoard_DAC1ThrsVal"
        Me.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal.Size = New System.Drawing.Size(100, 20)
        Me.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal.TabIndex = 149
        Me.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal.Text = "0,000"
        '
        'tbo_FSP071__OnCarriereBoard_DAC2ThrsVal
        '
        Me.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal.Location = New System.Drawing.Point(212, 97)
        Me.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal.Name = "tbo_FSP071__OnCarriereBoard_DAC2ThrsVal"
        Me.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal.Size = New System.Drawing.Size(100, 20)
        Me.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal.TabIndex = 149
        Me.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal.Text = "0,000"
        '
        'tbo_FSP072__OnCarriereBoard_DAC3ThrsVal
        '
        Me.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal.Location = New System.Drawing.Point(212, 123)
        Me.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal.Name = "tbo_FSP072__OnCarriereBoard_DAC3ThrsVal"
        Me.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal.Size = New System.Drawing.Size(100, 20)
        Me.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal.TabIndex = 149
        Me.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal.Text = "0,000"
        '
        'tbo_FSP073__OnCarriereBoard_DAC4ThrsVal
        '
        Me.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal.Location = New System.Drawing.Point(212, 149)
        Me.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal.Name = "tbo_FSP073__OnCarriereBoard_DAC4ThrsVal"
        Me.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal.Size = New System.Drawing.Size(100, 20)
        Me.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal.TabIndex = 149
        Me.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal.Text = "0,000"
        '
        'lbl_FSP070_OnCarrierBoard_DAC1ThrsVal
        '
        Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal.AutoSize = True
        Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal.Location = New System.Drawing.Point(13, 74)
        Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal.Name = "lbl_FSP070_OnCarrierBoard_DAC1ThrsVal"
        Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal.Size = New System.Drawing.Size(193, 13)
        Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal.TabIndex = 150
        Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal.Text = "FSP070_OnCarrierBoard_DAC1ThrsVal"
        '
        'lbl_FSP071_OnCarrierBoard_DAC2ThrsVal
        '
        Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal.AutoSize = True
        Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal.Location = New System.Drawing.Point(13, 100)
        Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal.Name = "lbl_FSP071_OnCarrierBoard_DAC2ThrsVal"
        Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal.Size = New System.Drawing.Size(193, 13)
        Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal.TabIndex = 150
        Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal.Text = "FSP071_OnCarrierBoard_DAC2ThrsVal"
        '
        'lbl_FSP072_OnCarrierBoard_DAC3ThrsVal
        '
        Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal.AutoSize = True
        Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal.Location = New System.Drawing.Point(13, 127)
        Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal.Name = "lbl_FSP072_OnCarrierBoard_DAC3ThrsVal"
        Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal.Size = New System.Drawing.Size(193, 13)
        Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal.TabIndex = 150
        Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal.Text = "FSP072_OnCarrierBoard_DAC3ThrsVal"
        '
        'lbl_FSP073_OnCarrierBoard_DAC4ThrsVal
        '
        Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal.AutoSize = True
        Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal.Location = New System.Drawing.Point(13, 152)
        Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal.Name = "lbl_FSP073_OnCarrierBoard_DAC4ThrsVal"
        Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal.Size = New System.Drawing.Size(193, 13)
        Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal.TabIndex = 150
        Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal.Text = "FSP073_OnCarrierBoard_DAC4ThrsVal"
        '
        'btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs
        '
        Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs.Location = New System.Drawing.Point(122, 175)
        Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs.Name = "btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs"
        Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs.Size = New System.Drawing.Size(190, 37)
        Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs.TabIndex = 144
        Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs.Text = "Write DAC Threshold Values into FSPs"
        Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs.UseVisualStyleBackColor = True
        '
        'btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel
        '
        Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel.Location = New System.Drawing.Point(876, 167)
        Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel.Name = "btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel"
        Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel.Size = New System.Drawing.Size(299, 37)
        Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel.TabIndex = 144
        Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel.Text = "Write_FSP061_Dt2DAC_OnExternalBoard_Sel"
        Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC1
        '
        Me.btn_OnCarrierBoardDAC1.Enabled = False
        Me.btn_OnCarrierBoardDAC1.Location = New System.Drawing.Point(496, 89)
        Me.btn_OnCarrierBoardDAC1.Name = "btn_OnCarrierBoardDAC1"
        Me.btn_OnCarrierBoardDAC1.Size = New System.Drawing.Size(126, 23)
        Me.btn_OnCarrierBoardDAC1.TabIndex = 144
        Me.btn_OnCarrierBoardDAC1.Text = "OnCarrierBoard DAC1"
        Me.btn_OnCarrierBoardDAC1.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC2
        '
        Me.btn_OnCarrierBoardDAC2.Enabled = False
        Me.btn_OnCarrierBoardDAC2.Location = New System.Drawing.Point(496, 120)
        Me.btn_OnCarrierBoardDAC2.Name = "btn_OnCarrierBoardDAC2"
        Me.btn_OnCarrierBoardDAC2.Size = New System.Drawing.Size(126, 23)
        Me.btn_OnCarrierBoardDAC2.TabIndex = 144
        Me.btn_OnCarrierBoardDAC2.Text = "OnCarrierBoard DAC2"
        Me.btn_OnCarrierBoardDAC2.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC3
        '
        Me.btn_OnCarrierBoardDAC3.Enabled = False
        Me.btn_OnCarrierBoardDAC3.Location = New System.Drawing.Point(496, 151)
        Me.btn_OnCarrierBoardDAC3.Name = "btn_OnCarrierBoardDAC3"
        Me.btn_OnCarrierBoardDAC3.Size = New System.Drawing.Size(126, 23)
        Me.btn_OnCarrierBoardDAC3.TabIndex = 144
        Me.btn_OnCarrierBoardDAC3.Text = "OnCarrierBoard DAC3"
        Me.btn_OnCarrierBoardDAC3.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC4
        '
        Me.btn_OnCarrierBoardDAC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_OnCarrierBoardDAC4.Enabled = False
        Me.btn_OnCarrierBoardDAC4.Location = New System.Drawing.Point(496, 182)
        Me.btn_OnCarrierBoardDAC4.Name = "btn_OnCarrierBoardDAC4"
        Me.btn_OnCarrierBoardDAC4.Size = New System.Drawing.Size(126, 23)
        Me.btn_OnCarrierBoardDAC4.TabIndex = 144
        Me.btn_OnCarrierBoardDAC4.Text = "OnCarrierBoard DAC4"
        Me.btn_OnCarrierBoardDAC4.UseVisualStyleBackColor = True
        '
        'lbl_OnCarrierBoardDAC1
        '
        Me.lbl_OnCarrierBoardDAC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnCarrierBoardDAC1.Location = New System.Drawing.Point(477, 100)
        Me.lbl_OnCarrierBoardDAC1.Name = "lbl_OnCarrierBoardDAC1"
        Me.lbl_OnCarrierBoardDAC1.Size = New System.Drawing.Size(20, 1)
        Me.lbl_OnCarrierBoardDAC1.TabIndex = 145
        '
        'lbl_OnCarrierBoardDAC2
        '
        Me.lbl_OnCarrierBoardDAC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnCarrierBoardDAC2.Location = New System.Drawing.Point(477, 131)
        Me.lbl_OnCarrierBoardDAC2.Name = "lbl_OnCarrierBoardDAC2"
        Me.lbl_OnCarrierBoardDAC2.Size = New System.Drawing.Size(20, 1)
        Me.lbl_OnCarrierBoardDAC2.TabIndex = 146
        '
        'lbl_OnCarrierBoardDAC3
        '
        Me.lbl_OnCarrierBoardDAC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnCarrierBoardDAC3.Location = New System.Drawing.Point(477, 162)
        Me.lbl_OnCarrierBoardDAC3.Name = "lbl_OnCarrierBoardDAC3"
        Me.lbl_OnCarrierBoardDAC3.Size = New System.Drawing.Size(20, 1)
        Me.lbl_OnCarrierBoardDAC3.TabIndex = 147
        '
        'lbl_OnCarrierBoardDAC4
        '
        Me.lbl_OnCarrierBoardDAC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnCarrierBoardDAC4.Location = New System.Drawing.Point(477, 193)
        Me.lbl_OnCarrierBoardDAC4.Name = "lbl_OnCarrierBoardDAC4"
        Me.lbl_OnCarrierBoardDAC4.Size = New System.Drawing.Size(20, 1)
        Me.lbl_OnCarrierBoardDAC4.TabIndex = 148
        '
        'chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig
        '
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.Location = New System.Drawing.Point(340, 37)
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.Name = "chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig"
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.Size = New System.Drawing.Size(249, 24)
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.TabIndex = 151
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.Text = "Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig"
        Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC1Source
        '
        Me.btn_OnCarrierBoardDAC1Source.Enabled = False
        Me.btn_OnCarrierBoardDAC1Source.Location = New System.Drawing.Point(340, 89)
        Me.btn_OnCarrierBoardDAC1Source.Name = "btn_OnCarrierBoardDAC1Source"
        Me.btn_OnCarrierBoardDAC1Source.Size = New System.Drawing.Size(138, 23)
        Me.btn_OnCarrierBoardDAC1Source.TabIndex = 144
        Me.btn_OnCarrierBoardDAC1Source.Text = "EEPROM_DAC1ThrsVal"
        Me.btn_OnCarrierBoardDAC1Source.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC2Source
        '
        Me.btn_OnCarrierBoardDAC2Source.Enabled = False
        Me.btn_OnCarrierBoardDAC2Source.Location = New System.Drawing.Point(340, 120)
        Me.btn_OnCarrierBoardDAC2Source.Name = "btn_OnCarrierBoardDAC2Source"
        Me.btn_OnCarrierBoardDAC2Source.Size = New System.Drawing.Size(138, 23)
        Me.btn_OnCarrierBoardDAC2Source.TabIndex = 144
        Me.btn_OnCarrierBoardDAC2Source.Text = "EEPROM_DAC2ThrsVal"
        Me.btn_OnCarrierBoardDAC2Source.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC3Source
        '
        Me.btn_OnCarrierBoardDAC3Source.Enabled = False
        Me.btn_OnCarrierBoardDAC3Source.Location = New System.Drawing.Point(340, 151)
        Me.btn_OnCarrierBoardDAC3Source.Name = "btn_OnCarrierBoardDAC3Source"
        Me.btn_OnCarrierBoardDAC3Source.Size = New System.Drawing.Size(138, 23)
        Me.btn_OnCarrierBoardDAC3Source.TabIndex = 144
        Me.btn_OnCarrierBoardDAC3Source.Text = "EEPROM_DAC3ThrsVal"
        Me.btn_OnCarrierBoardDAC3Source.UseVisualStyleBackColor = True
        '
        'btn_OnCarrierBoardDAC4Source
        '
        Me.btn_OnCarrierBoardDAC4Source.Enabled = False
        Me.btn_OnCarrierBoardDAC4Source.Location = New System.Drawing.Point(340, 182)
        Me.btn_OnCarrierBoardDAC4Source.Name = "btn_OnCarrierBoardDAC4Source"
        Me.btn_OnCarrierBoardDAC4Source.Size = New System.Drawing.Size(138, 23)
        Me.btn_OnCarrierBoardDAC4Source.TabIndex = 144
        Me.btn_OnCarrierBoardDAC4Source.Text = "EEPROM_DAC4ThrsVal"
        Me.btn_OnCarrierBoardDAC4Source.UseVisualStyleBackColor = True
        '
        'lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig
        '
        Me.lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig.Location = New System.Drawing.Point(411, 58)
        Me.lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig.Name = "lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig"
        Me.lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig.Size = New System.Drawing.Size(1, 125)
        Me.lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig.TabIndex = 152
        '
        'tab_TabControl
        '
        Me.tab_TabControl.Controls.Add(Me.tab_TabPage_Environment)
        Me.tab_TabControl.Controls.Add(Me.tab_TabPage_ADCs)
        Me.tab_TabControl.Controls.Add(Me.tab_TabPage_DACs)
        Me.tab_TabControl.Controls.Add(Me.tab_TabPage_IO)
        Me.tab_TabControl.Controls.Add(Me.tab_TabPage_EEPROM)
        Me.tab_TabControl.Location = New System.Drawing.Point(12, 12)
        Me.tab_TabControl.Name = "tab_TabControl"
        Me.tab_TabControl.SelectedIndex = 0
        Me.tab_TabControl.Size = New System.Drawing.Size(1246, 648)
        Me.tab_TabControl.TabIndex = 153
        '
        'tab_TabPage_Environment
        '
        Me.tab_TabPage_Environment.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_TabPage_Environment.Controls.Add(Me.pgb_MyOwnProgressBar)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_FSP030_SetValue_A_ForTripline_Emultation)
        Me.tab_TabPage_Environment.Controls.Add(Me.tbo_FSP030_SetValue_A_ForTripline_Emultation)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP067_SDRAM_Status_Info)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP067_SDRAM_Status_Text)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP067_SDRAM_Status)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP067_FIFO_Status)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP067_FIFO_Status_Info)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP067_FIFO_Status_Text)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_Read_FSP067_DataAcquisition_Status)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_Read_FSP068_RingBufferData)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_Write_FSP066_and_FSP069)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP069_RAM_LocProCh)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_ReadRingBufferInfo)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP066_preTrigLocNr)
        Me.tab_TabPage_Environment.Controls.Add(Me.tbo_FSP069_RAM_LocProCh)
        Me.tab_TabPage_Environment.Controls.Add(Me.tbo_FSP066_lbl_FSP066_preTrigLocNr)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_RAM_Depth_Info)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_FSP066_nrSkippableValues)
        Me.tab_TabPage_Environment.Controls.Add(Me.tbo_FSP066_nrSkippableValues)
        Me.tab_TabPage_Environment.Controls.Add(Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_Tripline_n_Selected)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataReady_Selected)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH7)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH4)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH6)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH5)
        Me.tab_TabPage_Environment.Controls.Add(Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH4)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH0)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH4)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH0)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH5)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH1)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH5)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH1)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH6)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH2)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH6)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH2)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataReady_Selected)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_Tripline_n_Selected)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH7)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_CH3)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH3)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_DataReadySource)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInput_TriplineSource)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH7)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_DataInputSelectedSource_CH3)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH0)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH2)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInput_CH1)
        Me.tab_TabPage_Environment.Controls.Add(Me.btn_StartStopFSPDataRecording)
        Me.tab_TabPage_Environment.Controls.Add(Me.rbtn_Recording)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_ParentFormName)
        Me.tab_TabPage_Environment.Controls.Add(Me.lbl_DataInputSelectedSource_)
        Me.tab_TabPage_Environment.Location = New System.Drawing.Point(4, 22)
        Me.tab_TabPage_Environment.Name = "tab_TabPage_Environment"
        Me.tab_TabPage_Environment.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_TabPage_Environment.Size = New System.Drawing.Size(1238, 622)
        Me.tab_TabPage_Environment.TabIndex = 0
        Me.tab_TabPage_Environment.Text = "Environment"
        '
        'pgb_MyOwnProgressBar
        '
        Me.pgb_MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.pgb_MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.pgb_MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pgb_MyOwnProgressBar.Location = New System.Drawing.Point(664, 255)
        Me.pgb_MyOwnProgressBar.Name = "pgb_MyOwnProgressBar"
        Me.pgb_MyOwnProgressBar.Size = New System.Drawing.Size(344, 23)
        Me.pgb_MyOwnProgressBar.TabIndex = 272
        Me.pgb_MyOwnProgressBar.Text = "Read_FSP068_Progress"
        '
        'btn_FSP030_SetValue_A_ForTripline_Emultation
        '
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.Location = New System.Drawing.Point(448, 426)
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.Name = "btn_FSP030_SetValue_A_ForTripline_Emultation"
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.Size = New System.Drawing.Size(295, 20)
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.TabIndex = 271
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.Text = "FSP030_SetValue_A_ForTripline_Emultation"
        Me.btn_FSP030_SetValue_A_ForTripline_Emultation.UseVisualStyleBackColor = True
        '
        'tbo_FSP030_SetValue_A_ForTripline_Emultation
        '
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation.Location = New System.Drawing.Point(379, 426)
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation.Name = "tbo_FSP030_SetValue_A_ForTripline_Emultation"
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation.Size = New System.Drawing.Size(63, 20)
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation.TabIndex = 270
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation.Text = "0"
        Me.tbo_FSP030_SetValue_A_ForTripline_Emultation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_FSP067_SDRAM_Status_Info
        '
        Me.lbl_FSP067_SDRAM_Status_Info.AutoSize = True
        Me.lbl_FSP067_SDRAM_Status_Info.Location = New System.Drawing.Point(523, 173)
        Me.lbl_FSP067_SDRAM_Status_Info.Name = "lbl_FSP067_SDRAM_Status_Info"
        Me.lbl_FSP067_SDRAM_Status_Info.Size = New System.Drawing.Size(114, 52)
        Me.lbl_FSP067_SDRAM_Status_Info.TabIndex = 178
        Me.lbl_FSP067_SDRAM_Status_Info.Text = "bit3 => n.u." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bit2 => trigger status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bit1 => Read complete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bit0 => Write complete"
        '
        'lbl_FSP067_SDRAM_Status_Text
        '
        Me.lbl_FSP067_SDRAM_Status_Text.AutoSize = True
        Me.lbl_FSP067_SDRAM_Status_Text.Location = New System.Drawing.Point(399, 154)
        Me.lbl_FSP067_SDRAM_Status_Text.Name = "lbl_FSP067_SDRAM_Status_Text"
        Me.lbl_FSP067_SDRAM_Status_Text.Size = New System.Drawing.Size(126, 13)
        Me.lbl_FSP067_SDRAM_Status_Text.TabIndex = 178
        Me.lbl_FSP067_SDRAM_Status_Text.Text = "FSP067_SDRAM_Status"
        '
        'lbl_FSP067_SDRAM_Status
        '
        Me.lbl_FSP067_SDRAM_Status.BackColor = System.Drawing.Color.White
        Me.lbl_FSP067_SDRAM_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_FSP067_SDRAM_Status.Location = New System.Drawing.Point(526, 153)
        Me.lbl_FSP067_SDRAM_Status.Name = "lbl_FSP067_SDRAM_Status"
        Me.lbl_FSP067_SDRAM_Status.Size = New System.Drawing.Size(100, 20)
        Me.lbl_FSP067_SDRAM_Status.TabIndex = 178
        '
        'lbl_FSP067_FIFO_Status
        '
        Me.lbl_FSP067_FIFO_Status.BackColor = System.Drawing.Color.White
        Me.lbl_FSP067_FIFO_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_FSP067_FIFO_Status.Location = New System.Drawing.Point(526, 96)
        Me.lbl_FSP067_FIFO_Status.Name = "lbl_FSP067_FIFO_Status"
        Me.lbl_FSP067_FIFO_Status.Size = New System.Drawing.Size(100, 20)
        Me.lbl_FSP067_FIFO_Status.TabIndex = 178
        '
        'lbl_FSP067_FIFO_Status_Info
        '
        Me.lbl_FSP067_FIFO_Status_Info.AutoSize = True
        Me.lbl_FSP067_FIFO_Status_Info.Location = New System.Drawing.Point(523, 118)
        Me.lbl_FSP067_FIFO_Status_Info.Name = "lbl_FSP067_FIFO_Status_Info"
        Me.lbl_FSP067_FIFO_Status_Info.Size = New System.Drawing.Size(97, 26)
        Me.lbl_FSP067_FIFO_Status_Info.TabIndex = 178
        Me.lbl_FSP067_FIFO_Status_Info.Text = "bit1 => FIFO Full" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bit0 => FIFO Empty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl_FSP067_FIFO_Status_Text
        '
        Me.lbl_FSP067_FIFO_Status_Text.AutoSize = True
        Me.lbl_FSP067_FIFO_Status_Text.Location = New System.Drawing.Point(398, 99)
        Me.lbl_FSP067_FIFO_Status_Text.Name = "lbl_FSP067_FIFO_Status_Text"
        Me.lbl_FSP067_FIFO_Status_Text.Size = New System.Drawing.Size(110, 13)
        Me.lbl_FSP067_FIFO_Status_Text.TabIndex = 178
        Me.lbl_FSP067_FIFO_Status_Text.Text = "FSP067_FIFO_Status"
        '
        'btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger
        '
        Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger.Location = New System.Drawing.Point(27, 552)
        Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger.Name = "btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger"
        Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger.Size = New System.Drawing.Size(333, 22)
        Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger.TabIndex = 177
        Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger.Text = "Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger"
        Me.btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger.UseVisualStyleBackColor = True
        '
        'btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand
        '
        Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand.Location = New System.Drawing.Point(27, 524)
        Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand.Name = "btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand"
        Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand.Size = New System.Drawing.Size(333, 22)
        Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand.TabIndex = 177
        Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand.Text = "Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand"
        Me.btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand.UseVisualStyleBackColor = True
        '
        'btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand
        '
        Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand.Location = New System.Drawing.Point(27, 496)
        Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand.Name = "btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand"
        Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand.Size = New System.Drawing.Size(333, 22)
        Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand.TabIndex = 177
        Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand.Text = "Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand"
        Me.btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand.UseVisualStyleBackColor = True
        '
        'btn_Read_FSP067_DataAcquisition_Status
        '
        Me.btn_Read_FSP067_DataAcquisition_Status.Location = New System.Drawing.Point(398, 56)
        Me.btn_Read_FSP067_DataAcquisition_Status.Name = "btn_Read_FSP067_DataAcquisition_Status"
        Me.btn_Read_FSP067_DataAcquisition_Status.Size = New System.Drawing.Size(228, 37)
        Me.btn_Read_FSP067_DataAcquisition_Status.TabIndex = 177
        Me.btn_Read_FSP067_DataAcquisition_Status.Text = "Read_FSP067_DataAcquisition_Status"
        Me.btn_Read_FSP067_DataAcquisition_Status.UseVisualStyleBackColor = True
        '
        'btn_Read_FSP068_RingBufferData
        '
        Me.btn_Read_FSP068_RingBufferData.Location = New System.Drawing.Point(392, 250)
        Me.btn_Read_FSP068_RingBufferData.Name = "btn_Read_FSP068_RingBufferData"
        Me.btn_Read_FSP068_RingBufferData.Size = New System.Drawing.Size(234, 37)
        Me.btn_Read_FSP068_RingBufferData.TabIndex = 177
        Me.btn_Read_FSP068_RingBufferData.Text = "Read_FSP068_RingBufferData"
        Me.btn_Read_FSP068_RingBufferData.UseVisualStyleBackColor = True
        '
        'btn_Write_FSP066_and_FSP069
        '
        Me.btn_Write_FSP066_and_FSP069.Location = New System.Drawing.Point(448, 545)
        Me.btn_Write_FSP066_and_FSP069.Name = "btn_Write_FSP066_and_FSP069"
        Me.btn_Write_FSP066_and_FSP069.Size = New System.Drawing.Size(228, 37)
        Me.btn_Write_FSP066_and_FSP069.TabIndex = 177
        Me.btn_Write_FSP066_and_FSP069.Text = "Write FSP066 / FSP069"
        Me.btn_Write_FSP066_and_FSP069.UseVisualStyleBackColor = True
        '
        'lbl_FSP069_RAM_LocProCh
        '
        Me.lbl_FSP069_RAM_LocProCh.AutoSize = True
        Me.lbl_FSP069_RAM_LocProCh.Location = New System.Drawing.Point(445, 522)
        Me.lbl_FSP069_RAM_LocProCh.Name = "lbl_FSP069_RAM_LocProCh"
        Me.lbl_FSP069_RAM_LocProCh.Size = New System.Drawing.Size(128, 13)
        Me.lbl_FSP069_RAM_LocProCh.TabIndex = 176
        Me.lbl_FSP069_RAM_LocProCh.Text = "FSP069_RAM_LocProCh"
        '
        'lbl_ReadRingBufferInfo
        '
        Me.lbl_ReadRingBufferInfo.AutoSize = True
        Me.lbl_ReadRingBufferInfo.Location = New System.Drawing.Point(399, 295)
        Me.lbl_ReadRingBufferInfo.Name = "lbl_ReadRingBufferInfo"
        Me.lbl_ReadRingBufferInfo.Size = New System.Drawing.Size(647, 91)
        Me.lbl_ReadRingBufferInfo.TabIndex = 176
        Me.lbl_ReadRingBufferInfo.Text = resources.GetString("lbl_ReadRingBufferInfo.Text")
        '
        'lbl_FSP066_preTrigLocNr
        '
        Me.lbl_FSP066_preTrigLocNr.AutoSize = True
        Me.lbl_FSP066_preTrigLocNr.Location = New System.Drawing.Point(445, 488)
        Me.lbl_FSP066_preTrigLocNr.Name = "lbl_FSP066_preTrigLocNr"
        Me.lbl_FSP066_preTrigLocNr.Size = New System.Drawing.Size(113, 13)
        Me.lbl_FSP066_preTrigLocNr.TabIndex = 176
        Me.lbl_FSP066_preTrigLocNr.Text = "FSP066_preTrigLocNr"
        '
        'tbo_FSP069_RAM_LocProCh
        '
        Me.tbo_FSP069_RAM_LocProCh.Location = New System.Drawing.Point(576, 519)
        Me.tbo_FSP069_RAM_LocProCh.Name = "tbo_FSP069_RAM_LocProCh"
        Me.tbo_FSP069_RAM_LocProCh.Size = New System.Drawing.Size(100, 20)
        Me.tbo_FSP069_RAM_LocProCh.TabIndex = 175
        Me.tbo_FSP069_RAM_LocProCh.Text = "1024"
        '
        'tbo_FSP066_lbl_FSP066_preTrigLocNr
        '
        Me.tbo_FSP066_lbl_FSP066_preTrigLocNr.Location = New System.Drawing.Point(576, 485)
        Me.tbo_FSP066_lbl_FSP066_preTrigLocNr.Name = "tbo_FSP066_lbl_FSP066_preTrigLocNr"
        Me.tbo_FSP066_lbl_FSP066_preTrigLocNr.Size = New System.Drawing.Size(100, 20)
        Me.tbo_FSP066_lbl_FSP066_preTrigLocNr.TabIndex = 175
        Me.tbo_FSP066_lbl_FSP066_preTrigLocNr.Text = "0"
        '
        'lbl_RAM_Depth_Info
        '
        Me.lbl_RAM_Depth_Info.AutoSize = True
        Me.lbl_RAM_Depth_Info.Location = New System.Drawing.Point(682, 513)
        Me.lbl_RAM_Depth_Info.Name = "lbl_RAM_Depth_Info"
        Me.lbl_RAM_Depth_Info.Size = New System.Drawing.Size(398, 26)
        Me.lbl_RAM_Depth_Info.TabIndex = 176
        Me.lbl_RAM_Depth_Info.Text = "Each measured value requires 2 bytes of RAM." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Therefore, 16384 Bytes memory is used f" & _
    "or 1024 measured values with 8 channels." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl_FSP066_nrSkippableValues
        '
        Me.lbl_FSP066_nrSkippableValues.AutoSize = True
        Me.lbl_FSP066_nrSkippableValues.Location = New System.Drawing.Point(445, 461)
        Me.lbl_FSP066_nrSkippableValues.Name = "lbl_FSP066_nrSkippableValues"
        Me.lbl_FSP066_nrSkippableValues.Size = New System.Drawing.Size(130, 13)
        Me.lbl_FSP066_nrSkippableValues.TabIndex = 176
        Me.lbl_FSP066_nrSkippableValues.Text = "FSP066 SkippableValues "
        '
        'tbo_FSP066_nrSkippableValues
        '
        Me.tbo_FSP066_nrSkippableValues.Location = New System.Drawing.Point(576, 458)
        Me.tbo_FSP066_nrSkippableValues.Name = "tbo_FSP066_nrSkippableValues"
        Me.tbo_FSP066_nrSkippableValues.Size = New System.Drawing.Size(100, 20)
        Me.tbo_FSP066_nrSkippableValues.TabIndex = 175
        Me.tbo_FSP066_nrSkippableValues.Text = "0"
        '
        'chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable
        '
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.Location = New System.Drawing.Point(27, 424)
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.Name = "chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable"
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.Size = New System.Drawing.Size(333, 24)
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.TabIndex = 174
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.Text = "Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable"
        Me.chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.UseVisualStyleBackColor = True
        '
        'lbl_Tripline_n_Selected
        '
        Me.lbl_Tripline_n_Selected.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Tripline_n_Selected.Location = New System.Drawing.Point(185, 345)
        Me.lbl_Tripline_n_Selected.Name = "lbl_Tripline_n_Selected"
        Me.lbl_Tripline_n_Selected.Size = New System.Drawing.Size(19, 1)
        Me.lbl_Tripline_n_Selected.TabIndex = 172
        '
        'lbl_DataReady_Selected
        '
        Me.lbl_DataReady_Selected.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataReady_Selected.Location = New System.Drawing.Point(185, 376)
        Me.lbl_DataReady_Selected.Name = "lbl_DataReady_Selected"
        Me.lbl_DataReady_Selected.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataReady_Selected.TabIndex = 173
        '
        'lbl_DataInput_CH7
        '
        Me.lbl_DataInput_CH7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH7.Location = New System.Drawing.Point(185, 286)
        Me.lbl_DataInput_CH7.Name = "lbl_DataInput_CH7"
        Me.lbl_DataInput_CH7.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH7.TabIndex = 171
        '
        'lbl_DataInput_CH4
        '
        Me.lbl_DataInput_CH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH4.Location = New System.Drawing.Point(185, 193)
        Me.lbl_DataInput_CH4.Name = "lbl_DataInput_CH4"
        Me.lbl_DataInput_CH4.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH4.TabIndex = 168
        '
        'lbl_DataInput_CH6
        '
        Me.lbl_DataInput_CH6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH6.Location = New System.Drawing.Point(185, 255)
        Me.lbl_DataInput_CH6.Name = "lbl_DataInput_CH6"
        Me.lbl_DataInput_CH6.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH6.TabIndex = 170
        '
        'lbl_DataInput_CH5
        '
        Me.lbl_DataInput_CH5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH5.Location = New System.Drawing.Point(185, 224)
        Me.lbl_DataInput_CH5.Name = "lbl_DataInput_CH5"
        Me.lbl_DataInput_CH5.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH5.TabIndex = 169
        '
        'chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource
        '
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Location = New System.Drawing.Point(27, 20)
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Name = "chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource"
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Size = New System.Drawing.Size(317, 24)
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.TabIndex = 166
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Text = "Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource"
        Me.chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH4
        '
        Me.btn_DataInput_CH4.Enabled = False
        Me.btn_DataInput_CH4.Location = New System.Drawing.Point(204, 183)
        Me.btn_DataInput_CH4.Name = "btn_DataInput_CH4"
        Me.btn_DataInput_CH4.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH4.TabIndex = 159
        Me.btn_DataInput_CH4.Text = "Data Input CH4"
        Me.btn_DataInput_CH4.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH0
        '
        Me.btn_DataInput_CH0.Enabled = False
        Me.btn_DataInput_CH0.Location = New System.Drawing.Point(204, 56)
        Me.btn_DataInput_CH0.Name = "btn_DataInput_CH0"
        Me.btn_DataInput_CH0.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH0.TabIndex = 159
        Me.btn_DataInput_CH0.Text = "Data Input CH0"
        Me.btn_DataInput_CH0.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH4
        '
        Me.btn_DataInputSelectedSource_CH4.Enabled = False
        Me.btn_DataInputSelectedSource_CH4.Location = New System.Drawing.Point(27, 183)
        Me.btn_DataInputSelectedSource_CH4.Name = "btn_DataInputSelectedSource_CH4"
        Me.btn_DataInputSelectedSource_CH4.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH4.TabIndex = 160
        Me.btn_DataInputSelectedSource_CH4.Text = "i_cntCmdInDriven_CH0"
        Me.btn_DataInputSelectedSource_CH4.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH0
        '
        Me.btn_DataInputSelectedSource_CH0.Enabled = False
        Me.btn_DataInputSelectedSource_CH0.Location = New System.Drawing.Point(27, 56)
        Me.btn_DataInputSelectedSource_CH0.Name = "btn_DataInputSelectedSource_CH0"
        Me.btn_DataInputSelectedSource_CH0.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH0.TabIndex = 160
        Me.btn_DataInputSelectedSource_CH0.Text = "i_cntCmdInDriven_CH0"
        Me.btn_DataInputSelectedSource_CH0.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH5
        '
        Me.btn_DataInput_CH5.Enabled = False
        Me.btn_DataInput_CH5.Location = New System.Drawing.Point(204, 214)
        Me.btn_DataInput_CH5.Name = "btn_DataInput_CH5"
        Me.btn_DataInput_CH5.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH5.TabIndex = 157
        Me.btn_DataInput_CH5.Text = "Data Input CH5"
        Me.btn_DataInput_CH5.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH1
        '
        Me.btn_DataInput_CH1.Enabled = False
        Me.btn_DataInput_CH1.Location = New System.Drawing.Point(204, 87)
        Me.btn_DataInput_CH1.Name = "btn_DataInput_CH1"
        Me.btn_DataInput_CH1.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH1.TabIndex = 157
        Me.btn_DataInput_CH1.Text = "Data Input CH1"
        Me.btn_DataInput_CH1.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH5
        '
        Me.btn_DataInputSelectedSource_CH5.Enabled = False
        Me.btn_DataInputSelectedSource_CH5.Location = New System.Drawing.Point(27, 214)
        Me.btn_DataInputSelectedSource_CH5.Name = "btn_DataInputSelectedSource_CH5"
        Me.btn_DataInputSelectedSource_CH5.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH5.TabIndex = 154
        Me.btn_DataInputSelectedSource_CH5.Text = "i_cntCmdInDriven_CH1"
        Me.btn_DataInputSelectedSource_CH5.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH1
        '
        Me.btn_DataInputSelectedSource_CH1.Enabled = False
        Me.btn_DataInputSelectedSource_CH1.Location = New System.Drawing.Point(27, 87)
        Me.btn_DataInputSelectedSource_CH1.Name = "btn_DataInputSelectedSource_CH1"
        Me.btn_DataInputSelectedSource_CH1.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH1.TabIndex = 154
        Me.btn_DataInputSelectedSource_CH1.Text = "i_cntCmdInDriven_CH1"
        Me.btn_DataInputSelectedSource_CH1.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH6
        '
        Me.btn_DataInput_CH6.Enabled = False
        Me.btn_DataInput_CH6.Location = New System.Drawing.Point(204, 245)
        Me.btn_DataInput_CH6.Name = "btn_DataInput_CH6"
        Me.btn_DataInput_CH6.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH6.TabIndex = 153
        Me.btn_DataInput_CH6.Text = "Data Input CH6"
        Me.btn_DataInput_CH6.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH2
        '
        Me.btn_DataInput_CH2.Enabled = False
        Me.btn_DataInput_CH2.Location = New System.Drawing.Point(204, 118)
        Me.btn_DataInput_CH2.Name = "btn_DataInput_CH2"
        Me.btn_DataInput_CH2.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH2.TabIndex = 153
        Me.btn_DataInput_CH2.Text = "Data Input CH2"
        Me.btn_DataInput_CH2.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH6
        '
        Me.btn_DataInputSelectedSource_CH6.Enabled = False
        Me.btn_DataInputSelectedSource_CH6.Location = New System.Drawing.Point(27, 245)
        Me.btn_DataInputSelectedSource_CH6.Name = "btn_DataInputSelectedSource_CH6"
        Me.btn_DataInputSelectedSource_CH6.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH6.TabIndex = 158
        Me.btn_DataInputSelectedSource_CH6.Text = "i_cntCmdInDriven_CH2"
        Me.btn_DataInputSelectedSource_CH6.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH2
        '
        Me.btn_DataInputSelectedSource_CH2.Enabled = False
        Me.btn_DataInputSelectedSource_CH2.Location = New System.Drawing.Point(27, 118)
        Me.btn_DataInputSelectedSource_CH2.Name = "btn_DataInputSelectedSource_CH2"
        Me.btn_DataInputSelectedSource_CH2.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH2.TabIndex = 158
        Me.btn_DataInputSelectedSource_CH2.Text = "i_cntCmdInDriven_CH2"
        Me.btn_DataInputSelectedSource_CH2.UseVisualStyleBackColor = True
        '
        'btn_DataReady_Selected
        '
        Me.btn_DataReady_Selected.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_DataReady_Selected.Enabled = False
        Me.btn_DataReady_Selected.Location = New System.Drawing.Point(204, 363)
        Me.btn_DataReady_Selected.Name = "btn_DataReady_Selected"
        Me.btn_DataReady_Selected.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataReady_Selected.TabIndex = 156
        Me.btn_DataReady_Selected.Text = "DataReady_Selected"
        Me.btn_DataReady_Selected.UseVisualStyleBackColor = True
        '
        'btn_Tripline_n_Selected
        '
        Me.btn_Tripline_n_Selected.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Tripline_n_Selected.Enabled = False
        Me.btn_Tripline_n_Selected.Location = New System.Drawing.Point(204, 334)
        Me.btn_Tripline_n_Selected.Name = "btn_Tripline_n_Selected"
        Me.btn_Tripline_n_Selected.Size = New System.Drawing.Size(125, 23)
        Me.btn_Tripline_n_Selected.TabIndex = 156
        Me.btn_Tripline_n_Selected.Text = "Tripline_n_Selected"
        Me.btn_Tripline_n_Selected.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH7
        '
        Me.btn_DataInput_CH7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_DataInput_CH7.Enabled = False
        Me.btn_DataInput_CH7.Location = New System.Drawing.Point(204, 276)
        Me.btn_DataInput_CH7.Name = "btn_DataInput_CH7"
        Me.btn_DataInput_CH7.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH7.TabIndex = 156
        Me.btn_DataInput_CH7.Text = "Data Input CH7"
        Me.btn_DataInput_CH7.UseVisualStyleBackColor = True
        '
        'btn_DataInput_CH3
        '
        Me.btn_DataInput_CH3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_DataInput_CH3.Enabled = False
        Me.btn_DataInput_CH3.Location = New System.Drawing.Point(204, 149)
        Me.btn_DataInput_CH3.Name = "btn_DataInput_CH3"
        Me.btn_DataInput_CH3.Size = New System.Drawing.Size(125, 23)
        Me.btn_DataInput_CH3.TabIndex = 156
        Me.btn_DataInput_CH3.Text = "Data Input CH3"
        Me.btn_DataInput_CH3.UseVisualStyleBackColor = True
        '
        'lbl_DataInput_CH3
        '
        Me.lbl_DataInput_CH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH3.Location = New System.Drawing.Point(185, 160)
        Me.lbl_DataInput_CH3.Name = "lbl_DataInput_CH3"
        Me.lbl_DataInput_CH3.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH3.TabIndex = 164
        '
        'btn_DataInput_DataReadySource
        '
        Me.btn_DataInput_DataReadySource.Enabled = False
        Me.btn_DataInput_DataReadySource.Location = New System.Drawing.Point(27, 363)
        Me.btn_DataInput_DataReadySource.Name = "btn_DataInput_DataReadySource"
        Me.btn_DataInput_DataReadySource.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInput_DataReadySource.TabIndex = 155
        Me.btn_DataInput_DataReadySource.Text = "ChxDataReady"
        Me.btn_DataInput_DataReadySource.UseVisualStyleBackColor = True
        '
        'btn_DataInput_TriplineSource
        '
        Me.btn_DataInput_TriplineSource.Enabled = False
        Me.btn_DataInput_TriplineSource.Location = New System.Drawing.Point(27, 334)
        Me.btn_DataInput_TriplineSource.Name = "btn_DataInput_TriplineSource"
        Me.btn_DataInput_TriplineSource.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInput_TriplineSource.TabIndex = 155
        Me.btn_DataInput_TriplineSource.Text = "EmulatedTripline"
        Me.btn_DataInput_TriplineSource.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH7
        '
        Me.btn_DataInputSelectedSource_CH7.Enabled = False
        Me.btn_DataInputSelectedSource_CH7.Location = New System.Drawing.Point(27, 276)
        Me.btn_DataInputSelectedSource_CH7.Name = "btn_DataInputSelectedSource_CH7"
        Me.btn_DataInputSelectedSource_CH7.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH7.TabIndex = 155
        Me.btn_DataInputSelectedSource_CH7.Text = "i_cntCmdInDriven_CH3"
        Me.btn_DataInputSelectedSource_CH7.UseVisualStyleBackColor = True
        '
        'btn_DataInputSelectedSource_CH3
        '
        Me.btn_DataInputSelectedSource_CH3.Enabled = False
        Me.btn_DataInputSelectedSource_CH3.Location = New System.Drawing.Point(27, 149)
        Me.btn_DataInputSelectedSource_CH3.Name = "btn_DataInputSelectedSource_CH3"
        Me.btn_DataInputSelectedSource_CH3.Size = New System.Drawing.Size(158, 23)
        Me.btn_DataInputSelectedSource_CH3.TabIndex = 155
        Me.btn_DataInputSelectedSource_CH3.Text = "i_cntCmdInDriven_CH3"
        Me.btn_DataInputSelectedSource_CH3.UseVisualStyleBackColor = True
        '
        'lbl_DataInput_CH0
        '
        Me.lbl_DataInput_CH0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH0.Location = New System.Drawing.Point(185, 67)
        Me.lbl_DataInput_CH0.Name = "lbl_DataInput_CH0"
        Me.lbl_DataInput_CH0.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH0.TabIndex = 161
        '
        'lbl_DataInput_CH2
        '
        Me.lbl_DataInput_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH2.Location = New System.Drawing.Point(185, 129)
        Me.lbl_DataInput_CH2.Name = "lbl_DataInput_CH2"
        Me.lbl_DataInput_CH2.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH2.TabIndex = 163
        '
        'lbl_DataInput_CH1
        '
        Me.lbl_DataInput_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInput_CH1.Location = New System.Drawing.Point(185, 98)
        Me.lbl_DataInput_CH1.Name = "lbl_DataInput_CH1"
        Me.lbl_DataInput_CH1.Size = New System.Drawing.Size(19, 1)
        Me.lbl_DataInput_CH1.TabIndex = 162
        '
        'lbl_DataInputSelectedSource_
        '
        Me.lbl_DataInputSelectedSource_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataInputSelectedSource_.Location = New System.Drawing.Point(106, 30)
        Me.lbl_DataInputSelectedSource_.Name = "lbl_DataInputSelectedSource_"
        Me.lbl_DataInputSelectedSource_.Size = New System.Drawing.Size(1, 350)
        Me.lbl_DataInputSelectedSource_.TabIndex = 167
        '
        'tab_TabPage_ADCs
        '
        Me.tab_TabPage_ADCs.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH7)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH6)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH5)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH4)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH3)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH2)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH1)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_Label_CH0)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH7)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH6)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH5)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH4)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH3)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH2)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH1)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_ADC128S002_ActualValue_CH0)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2)
        Me.tab_TabPage_ADCs.Controls.Add(Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1)
        Me.tab_TabPage_ADCs.Controls.Add(Me.chk_ADC128S022_RefreshGaugeableValues)
        Me.tab_TabPage_ADCs.Controls.Add(Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues)
        Me.tab_TabPage_ADCs.Location = New System.Drawing.Point(4, 22)
        Me.tab_TabPage_ADCs.Name = "tab_TabPage_ADCs"
        Me.tab_TabPage_ADCs.Size = New System.Drawing.Size(1238, 622)
        Me.tab_TabPage_ADCs.TabIndex = 3
        Me.tab_TabPage_ADCs.Text = "ADCs"
        '
        'lbl_ADC128S002_ActualValue_Label_CH7
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH7.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH7.Location = New System.Drawing.Point(115, 293)
        Me.lbl_ADC128S002_ActualValue_Label_CH7.Name = "lbl_ADC128S002_ActualValue_Label_CH7"
        Me.lbl_ADC128S002_ActualValue_Label_CH7.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH7.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH7.Text = "FSP065_ADC128S002_CH7"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8.Location = New System.Drawing.Point(731, 291)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8.Text = "FSP063_OnCarrierBoard_ADC7606_CH8"
        '
        'lbl_ADC128S002_ActualValue_Label_CH6
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH6.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH6.Location = New System.Drawing.Point(115, 268)
        Me.lbl_ADC128S002_ActualValue_Label_CH6.Name = "lbl_ADC128S002_ActualValue_Label_CH6"
        Me.lbl_ADC128S002_ActualValue_Label_CH6.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH6.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH6.Text = "FSP065_ADC128S002_CH6"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7.Location = New System.Drawing.Point(731, 266)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7.Text = "FSP063_OnCarrierBoard_ADC7606_CH7"
        '
        'lbl_ADC128S002_ActualValue_Label_CH5
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH5.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH5.Location = New System.Drawing.Point(115, 243)
        Me.lbl_ADC128S002_ActualValue_Label_CH5.Name = "lbl_ADC128S002_ActualValue_Label_CH5"
        Me.lbl_ADC128S002_ActualValue_Label_CH5.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH5.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH5.Text = "FSP065_ADC128S002_CH5"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6.Location = New System.Drawing.Point(731, 241)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6.Text = "FSP063_OnCarrierBoard_ADC7606_CH6"
        '
        'lbl_ADC128S002_ActualValue_Label_CH4
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH4.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH4.Location = New System.Drawing.Point(115, 218)
        Me.lbl_ADC128S002_ActualValue_Label_CH4.Name = "lbl_ADC128S002_ActualValue_Label_CH4"
        Me.lbl_ADC128S002_ActualValue_Label_CH4.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH4.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH4.Text = "FSP065_ADC128S002_CH4"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5.Location = New System.Drawing.Point(731, 216)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5.Text = "FSP063_OnCarrierBoard_ADC7606_CH5"
        '
        'lbl_ADC128S002_ActualValue_Label_CH3
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH3.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH3.Location = New System.Drawing.Point(115, 193)
        Me.lbl_ADC128S002_ActualValue_Label_CH3.Name = "lbl_ADC128S002_ActualValue_Label_CH3"
        Me.lbl_ADC128S002_ActualValue_Label_CH3.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH3.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH3.Text = "FSP064_ADC128S002_CH3"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4.Location = New System.Drawing.Point(731, 191)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4.Text = "FSP062_OnCarrierBoard_ADC7606_CH4"
        '
        'lbl_ADC128S002_ActualValue_Label_CH2
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH2.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH2.Location = New System.Drawing.Point(115, 168)
        Me.lbl_ADC128S002_ActualValue_Label_CH2.Name = "lbl_ADC128S002_ActualValue_Label_CH2"
        Me.lbl_ADC128S002_ActualValue_Label_CH2.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH2.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH2.Text = "FSP064_ADC128S002_CH2"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3.Location = New System.Drawing.Point(731, 166)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3.Text = "FSP062_OnCarrierBoard_ADC7606_CH3"
        '
        'lbl_ADC128S002_ActualValue_Label_CH1
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH1.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH1.Location = New System.Drawing.Point(115, 143)
        Me.lbl_ADC128S002_ActualValue_Label_CH1.Name = "lbl_ADC128S002_ActualValue_Label_CH1"
        Me.lbl_ADC128S002_ActualValue_Label_CH1.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH1.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH1.Text = "FSP064_ADC128S002_CH1"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2.Location = New System.Drawing.Point(731, 141)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2.Text = "FSP062_OnCarrierBoard_ADC7606_CH2"
        '
        'lbl_ADC128S002_ActualValue_Label_CH0
        '
        Me.lbl_ADC128S002_ActualValue_Label_CH0.AutoSize = True
        Me.lbl_ADC128S002_ActualValue_Label_CH0.Location = New System.Drawing.Point(115, 118)
        Me.lbl_ADC128S002_ActualValue_Label_CH0.Name = "lbl_ADC128S002_ActualValue_Label_CH0"
        Me.lbl_ADC128S002_ActualValue_Label_CH0.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ADC128S002_ActualValue_Label_CH0.TabIndex = 397
        Me.lbl_ADC128S002_ActualValue_Label_CH0.Text = "FSP064_ADC128S002_CH0"
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1.AutoSize = True
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1.Location = New System.Drawing.Point(731, 116)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1.Size = New System.Drawing.Size(202, 13)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1.TabIndex = 397
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1.Text = "FSP062_OnCarrierBoard_ADC7606_CH1"
        '
        'lbl_ADC128S002_ActualValue_CH7
        '
        Me.lbl_ADC128S002_ActualValue_CH7.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH7.Location = New System.Drawing.Point(268, 286)
        Me.lbl_ADC128S002_ActualValue_CH7.Name = "lbl_ADC128S002_ActualValue_CH7"
        Me.lbl_ADC128S002_ActualValue_CH7.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH7.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH7.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH8
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.Location = New System.Drawing.Point(937, 284)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH8"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC128S002_ActualValue_CH6
        '
        Me.lbl_ADC128S002_ActualValue_CH6.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH6.Location = New System.Drawing.Point(268, 261)
        Me.lbl_ADC128S002_ActualValue_CH6.Name = "lbl_ADC128S002_ActualValue_CH6"
        Me.lbl_ADC128S002_ActualValue_CH6.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH6.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH6.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH7
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.Location = New System.Drawing.Point(937, 259)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH7"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC128S002_ActualValue_CH5
        '
        Me.lbl_ADC128S002_ActualValue_CH5.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH5.Location = New System.Drawing.Point(268, 236)
        Me.lbl_ADC128S002_ActualValue_CH5.Name = "lbl_ADC128S002_ActualValue_CH5"
        Me.lbl_ADC128S002_ActualValue_CH5.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH5.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH5.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH6
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.Location = New System.Drawing.Point(937, 234)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH6"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC128S002_ActualValue_CH4
        '
        Me.lbl_ADC128S002_ActualValue_CH4.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH4.Location = New System.Drawing.Point(268, 211)
        Me.lbl_ADC128S002_ActualValue_CH4.Name = "lbl_ADC128S002_ActualValue_CH4"
        Me.lbl_ADC128S002_ActualValue_CH4.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH4.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH4.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC128S002_ActualValue_CH3
        '
        Me.lbl_ADC128S002_ActualValue_CH3.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH3.Location = New System.Drawing.Point(268, 186)
        Me.lbl_ADC128S002_ActualValue_CH3.Name = "lbl_ADC128S002_ActualValue_CH3"
        Me.lbl_ADC128S002_ActualValue_CH3.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH3.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH3.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH5
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.Location = New System.Drawing.Point(937, 209)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH5"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC128S002_ActualValue_CH2
        '
        Me.lbl_ADC128S002_ActualValue_CH2.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH2.Location = New System.Drawing.Point(268, 161)
        Me.lbl_ADC128S002_ActualValue_CH2.Name = "lbl_ADC128S002_ActualValue_CH2"
        Me.lbl_ADC128S002_ActualValue_CH2.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH2.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH2.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH4
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.Location = New System.Drawing.Point(937, 184)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH4"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC128S002_ActualValue_CH1
        '
        Me.lbl_ADC128S002_ActualValue_CH1.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH1.Location = New System.Drawing.Point(268, 136)
        Me.lbl_ADC128S002_ActualValue_CH1.Name = "lbl_ADC128S002_ActualValue_CH1"
        Me.lbl_ADC128S002_ActualValue_CH1.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH1.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH1.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH3
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.Location = New System.Drawing.Point(937, 159)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH3"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC128S002_ActualValue_CH0
        '
        Me.lbl_ADC128S002_ActualValue_CH0.BackColor = System.Drawing.Color.White
        Me.lbl_ADC128S002_ActualValue_CH0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADC128S002_ActualValue_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC128S002_ActualValue_CH0.Location = New System.Drawing.Point(268, 111)
        Me.lbl_ADC128S002_ActualValue_CH0.Name = "lbl_ADC128S002_ActualValue_CH0"
        Me.lbl_ADC128S002_ActualValue_CH0.Size = New System.Drawing.Size(94, 25)
        Me.lbl_ADC128S002_ActualValue_CH0.TabIndex = 396
        Me.lbl_ADC128S002_ActualValue_CH0.Text = " - - - "
        Me.lbl_ADC128S002_ActualValue_CH0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH2
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.Location = New System.Drawing.Point(937, 134)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH2"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoard_ADC7606_ActualValue_CH1
        '
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.BackColor = System.Drawing.Color.White
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.Location = New System.Drawing.Point(937, 109)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.Name = "lbl_OnCarrierBoard_ADC7606_ActualValue_CH1"
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.Size = New System.Drawing.Size(94, 25)
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.TabIndex = 396
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.Text = " - - - "
        Me.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_ADC128S022_RefreshGaugeableValues
        '
        Me.chk_ADC128S022_RefreshGaugeableValues.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ADC128S022_RefreshGaugeableValues.Location = New System.Drawing.Point(259, 324)
        Me.chk_ADC128S022_RefreshGaugeableValues.Name = "chk_ADC128S022_RefreshGaugeableValues"
        Me.chk_ADC128S022_RefreshGaugeableValues.Size = New System.Drawing.Size(103, 44)
        Me.chk_ADC128S022_RefreshGaugeableValues.TabIndex = 395
        Me.chk_ADC128S022_RefreshGaugeableValues.Text = "Live View"
        Me.chk_ADC128S022_RefreshGaugeableValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ADC128S022_RefreshGaugeableValues.UseVisualStyleBackColor = True
        '
        'chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues
        '
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.Location = New System.Drawing.Point(928, 324)
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.Name = "chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues"
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.Size = New System.Drawing.Size(103, 44)
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.TabIndex = 395
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.Text = "Live View"
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.UseVisualStyleBackColor = True
        '
        'tab_TabPage_DACs
        '
        Me.tab_TabPage_DACs.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_TabPage_DACs.Controls.Add(Me.muxCtrl_OnExternalBoard_DAC1)
        Me.tab_TabPage_DACs.Controls.Add(Me.muxCtrl_OnExternalBoard_DAC2)
        Me.tab_TabPage_DACs.Controls.Add(Me.muxCtrl_OnExternalBoard_DAC3)
        Me.tab_TabPage_DACs.Controls.Add(Me.muxCtrl_OnExternalBoard_DAC4)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP088_BitClrInfo)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP088_BitSetInfo)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP087_BitClrInfo)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP087_BitSetInfo)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP087_OnExternalBoard_DAC_Switch1)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP087_OnExternalBoard_DAC_Switch2)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP087_OnExternalBoard_DAC_Switch3)
        Me.tab_TabPage_DACs.Controls.Add(Me.chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_ExtDAC4)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_ExtDAC3)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_OnCarrierBoardDACxSource)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP073_OnCarrierBoard_DAC4ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_ExtDAC2)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_CalibrateOnCarrierBoardDACs)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_ExtDAC1)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP072_OnCarrierBoard_DAC3ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnExternalBoard_DAC4)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC1)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnExternalBoard_DAC3)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP071_OnCarrierBoard_DAC2ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnExternalBoard_DAC2)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC1Source)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnExternalBoard_DAC1)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_FSP070_OnCarrierBoard_DAC1ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC2)
        Me.tab_TabPage_DACs.Controls.Add(Me.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC2Source)
        Me.tab_TabPage_DACs.Controls.Add(Me.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC3)
        Me.tab_TabPage_DACs.Controls.Add(Me.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC3Source)
        Me.tab_TabPage_DACs.Controls.Add(Me.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC4)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_OnCarrierBoardDAC4)
        Me.tab_TabPage_DACs.Controls.Add(Me.btn_OnCarrierBoardDAC4Source)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_OnCarrierBoardDAC1)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_OnCarrierBoardDAC3)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_OnCarrierBoardDAC2)
        Me.tab_TabPage_DACs.Controls.Add(Me.lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig)
        Me.tab_TabPage_DACs.Location = New System.Drawing.Point(4, 22)
        Me.tab_TabPage_DACs.Name = "tab_TabPage_DACs"
        Me.tab_TabPage_DACs.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_TabPage_DACs.Size = New System.Drawing.Size(1238, 622)
        Me.tab_TabPage_DACs.TabIndex = 1
        Me.tab_TabPage_DACs.Text = "DACs"
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH1
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.Location = New System.Drawing.Point(834, 545)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH1"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.TabIndex = 420
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH1"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.UseVisualStyleBackColor = True
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH2
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.Location = New System.Drawing.Point(834, 520)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH2"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.TabIndex = 419
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH2"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.UseVisualStyleBackColor = True
        '
        'btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP
        '
        Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP.Location = New System.Drawing.Point(834, 579)
        Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP.Name = "btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP"
        Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP.Size = New System.Drawing.Size(274, 32)
        Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP.TabIndex = 418
        Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP.Text = "FSP088_OnExternalBoard_DAC_Outputs_ReadFSP"
        Me.btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP.UseVisualStyleBackColor = True
        '
        'lbl_FSP088_BitClrInfo
        '
        Me.lbl_FSP088_BitClrInfo.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_FSP088_BitClrInfo.Location = New System.Drawing.Point(1092, 397)
        Me.lbl_FSP088_BitClrInfo.Name = "lbl_FSP088_BitClrInfo"
        Me.lbl_FSP088_BitClrInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP088_BitClrInfo.TabIndex = 416
        Me.lbl_FSP088_BitClrInfo.Text = "Bit cleard"
        Me.lbl_FSP088_BitClrInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP088_BitSetInfo
        '
        Me.lbl_FSP088_BitSetInfo.BackColor = System.Drawing.Color.LightGreen
        Me.lbl_FSP088_BitSetInfo.Location = New System.Drawing.Point(1092, 370)
        Me.lbl_FSP088_BitSetInfo.Name = "lbl_FSP088_BitSetInfo"
        Me.lbl_FSP088_BitSetInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP088_BitSetInfo.TabIndex = 417
        Me.lbl_FSP088_BitSetInfo.Text = "Bit set"
        Me.lbl_FSP088_BitSetInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH3
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.Location = New System.Drawing.Point(834, 495)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH3"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.TabIndex = 415
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH3"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.UseVisualStyleBackColor = True
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH4
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.Location = New System.Drawing.Point(834, 470)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH4"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.TabIndex = 415
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH4"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.UseVisualStyleBackColor = True
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH5
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.Location = New System.Drawing.Point(834, 445)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH5"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.TabIndex = 411
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH5"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.UseVisualStyleBackColor = True
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH6
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.Location = New System.Drawing.Point(834, 420)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH6"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.TabIndex = 412
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH6"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.UseVisualStyleBackColor = True
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH7
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.Location = New System.Drawing.Point(834, 395)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH7"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.TabIndex = 413
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH7"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.UseVisualStyleBackColor = True
        '
        'chk_FSP088_OnExternalBoard_DAC_Outputs_CH8
        '
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.Location = New System.Drawing.Point(834, 370)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.Name = "chk_FSP088_OnExternalBoard_DAC_Outputs_CH8"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.Size = New System.Drawing.Size(246, 25)
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.TabIndex = 414
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.Text = "FSP088_OnExternalBoard_DAC_Outputs_CH8"
        Me.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.UseVisualStyleBackColor = True
        '
        'lbl_FSP087_BitClrInfo
        '
        Me.lbl_FSP087_BitClrInfo.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_FSP087_BitClrInfo.Location = New System.Drawing.Point(1067, 260)
        Me.lbl_FSP087_BitClrInfo.Name = "lbl_FSP087_BitClrInfo"
        Me.lbl_FSP087_BitClrInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP087_BitClrInfo.TabIndex = 409
        Me.lbl_FSP087_BitClrInfo.Text = "Bit cleard"
        Me.lbl_FSP087_BitClrInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP087_BitSetInfo
        '
        Me.lbl_FSP087_BitSetInfo.BackColor = System.Drawing.Color.LightGreen
        Me.lbl_FSP087_BitSetInfo.Location = New System.Drawing.Point(1067, 231)
        Me.lbl_FSP087_BitSetInfo.Name = "lbl_FSP087_BitSetInfo"
        Me.lbl_FSP087_BitSetInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP087_BitSetInfo.TabIndex = 410
        Me.lbl_FSP087_BitSetInfo.Text = "Bit set"
        Me.lbl_FSP087_BitSetInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues
        '
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.Location = New System.Drawing.Point(834, 311)
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.Name = "chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues"
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.Size = New System.Drawing.Size(194, 44)
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.TabIndex = 408
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.Text = "Refreshing values"
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.UseVisualStyleBackColor = True
        '
        'lbl_FSP087_OnExternalBoard_DAC_Switch1
        '
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.Location = New System.Drawing.Point(834, 279)
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.Name = "lbl_FSP087_OnExternalBoard_DAC_Switch1"
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.Size = New System.Drawing.Size(212, 25)
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.TabIndex = 404
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.Text = "FSP087_OnExternalBoard_DAC_Switch1"
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP087_OnExternalBoard_DAC_Switch2
        '
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.Location = New System.Drawing.Point(834, 254)
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.Name = "lbl_FSP087_OnExternalBoard_DAC_Switch2"
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.Size = New System.Drawing.Size(212, 25)
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.TabIndex = 403
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.Text = "FSP087_OnExternalBoard_DAC_Switch2"
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP087_OnExternalBoard_DAC_Switch3
        '
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.Location = New System.Drawing.Point(834, 229)
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.Name = "lbl_FSP087_OnExternalBoard_DAC_Switch3"
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.Size = New System.Drawing.Size(212, 25)
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.TabIndex = 401
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.Text = "FSP087_OnExternalBoard_DAC_Switch3"
        Me.lbl_FSP087_OnExternalBoard_DAC_Switch3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnCarrierBoardDACxSource
        '
        Me.lbl_OnCarrierBoardDACxSource.AutoSize = True
        Me.lbl_OnCarrierBoardDACxSource.Location = New System.Drawing.Point(337, 67)
        Me.lbl_OnCarrierBoardDACxSource.Name = "lbl_OnCarrierBoardDACxSource"
        Me.lbl_OnCarrierBoardDACxSource.Size = New System.Drawing.Size(146, 13)
        Me.lbl_OnCarrierBoardDACxSource.TabIndex = 150
        Me.lbl_OnCarrierBoardDACxSource.Text = "OnCarrierBoard DACx Source"
        '
        'btn_CalibrateOnCarrierBoardDACs
        '
        Me.btn_CalibrateOnCarrierBoardDACs.Location = New System.Drawing.Point(628, 89)
        Me.btn_CalibrateOnCarrierBoardDACs.Name = "btn_CalibrateOnCarrierBoardDACs"
        Me.btn_CalibrateOnCarrierBoardDACs.Size = New System.Drawing.Size(57, 116)
        Me.btn_CalibrateOnCarrierBoardDACs.TabIndex = 144
        Me.btn_CalibrateOnCarrierBoardDACs.Text = "Calibrate OnCarrierBoard DACs"
        Me.btn_CalibrateOnCarrierBoardDACs.UseVisualStyleBackColor = True
        '
        'btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs
        '
        Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs.Location = New System.Drawing.Point(16, 175)
        Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs.Name = "btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs"
        Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs.Size = New System.Drawing.Size(100, 37)
        Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs.TabIndex = 144
        Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs.Text = "Read DAC Threshold Values into FSPs"
        Me.btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs.UseVisualStyleBackColor = True
        '
        'btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel
        '
        Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel.Location = New System.Drawing.Point(724, 168)
        Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel.Name = "btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel"
        Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel.Size = New System.Drawing.Size(137, 37)
        Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel.TabIndex = 144
        Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel.Text = "Read_FSP061_Dt2DAC_OnExternalBoard_Sel"
        Me.btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel.UseVisualStyleBackColor = True
        '
        'tab_TabPage_IO
        '
        Me.tab_TabPage_IO.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_TabPage_IO.Controls.Add(Me.btn_FSP084_Read)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP084_BitClrInfo)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP084_BitSetInfo)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_BitClrInfo)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_BitSetInfo)
        Me.tab_TabPage_IO.Controls.Add(Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin7)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin6)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin5)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin4)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin3)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin2)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin1)
        Me.tab_TabPage_IO.Controls.Add(Me.lbl_FSP085_QuA_2_QuD_Pin0)
        Me.tab_TabPage_IO.Controls.Add(Me.chk_FSP084_QuD_2_QuA_Pin4)
        Me.tab_TabPage_IO.Controls.Add(Me.chk_FSP084_QuD_2_QuA_Pin3)
        Me.tab_TabPage_IO.Controls.Add(Me.chk_FSP084_QuD_2_QuA_Pin2)
        Me.tab_TabPage_IO.Controls.Add(Me.chk_FSP084_QuD_2_QuA_Pin1)
        Me.tab_TabPage_IO.Controls.Add(Me.chk_FSP084_QuD_2_QuA_Pin0)
        Me.tab_TabPage_IO.Location = New System.Drawing.Point(4, 22)
        Me.tab_TabPage_IO.Name = "tab_TabPage_IO"
        Me.tab_TabPage_IO.Size = New System.Drawing.Size(1238, 622)
        Me.tab_TabPage_IO.TabIndex = 2
        Me.tab_TabPage_IO.Text = "I/O"
        '
        'btn_FSP084_Read
        '
        Me.btn_FSP084_Read.Location = New System.Drawing.Point(168, 264)
        Me.btn_FSP084_Read.Name = "btn_FSP084_Read"
        Me.btn_FSP084_Read.Size = New System.Drawing.Size(111, 32)
        Me.btn_FSP084_Read.TabIndex = 400
        Me.btn_FSP084_Read.Text = "Read FSP 084"
        Me.btn_FSP084_Read.UseVisualStyleBackColor = True
        '
        'lbl_FSP084_BitClrInfo
        '
        Me.lbl_FSP084_BitClrInfo.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_FSP084_BitClrInfo.Location = New System.Drawing.Point(300, 86)
        Me.lbl_FSP084_BitClrInfo.Name = "lbl_FSP084_BitClrInfo"
        Me.lbl_FSP084_BitClrInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP084_BitClrInfo.TabIndex = 399
        Me.lbl_FSP084_BitClrInfo.Text = "Bit cleard"
        Me.lbl_FSP084_BitClrInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP084_BitSetInfo
        '
        Me.lbl_FSP084_BitSetInfo.BackColor = System.Drawing.Color.LightGreen
        Me.lbl_FSP084_BitSetInfo.Location = New System.Drawing.Point(300, 57)
        Me.lbl_FSP084_BitSetInfo.Name = "lbl_FSP084_BitSetInfo"
        Me.lbl_FSP084_BitSetInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP084_BitSetInfo.TabIndex = 399
        Me.lbl_FSP084_BitSetInfo.Text = "Bit set"
        Me.lbl_FSP084_BitSetInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_BitClrInfo
        '
        Me.lbl_FSP085_BitClrInfo.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_FSP085_BitClrInfo.Location = New System.Drawing.Point(997, 86)
        Me.lbl_FSP085_BitClrInfo.Name = "lbl_FSP085_BitClrInfo"
        Me.lbl_FSP085_BitClrInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP085_BitClrInfo.TabIndex = 399
        Me.lbl_FSP085_BitClrInfo.Text = "Bit cleard"
        Me.lbl_FSP085_BitClrInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_BitSetInfo
        '
        Me.lbl_FSP085_BitSetInfo.BackColor = System.Drawing.Color.LightGreen
        Me.lbl_FSP085_BitSetInfo.Location = New System.Drawing.Point(997, 57)
        Me.lbl_FSP085_BitSetInfo.Name = "lbl_FSP085_BitSetInfo"
        Me.lbl_FSP085_BitSetInfo.Size = New System.Drawing.Size(100, 23)
        Me.lbl_FSP085_BitSetInfo.TabIndex = 399
        Me.lbl_FSP085_BitSetInfo.Text = "Bit set"
        Me.lbl_FSP085_BitSetInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues
        '
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.Location = New System.Drawing.Point(775, 283)
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.Name = "chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues"
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.Size = New System.Drawing.Size(194, 44)
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.TabIndex = 398
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.Text = "Live View"
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.UseVisualStyleBackColor = True
        '
        'lbl_FSP085_QuA_2_QuD_Pin7
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin7.Location = New System.Drawing.Point(775, 230)
        Me.lbl_FSP085_QuA_2_QuD_Pin7.Name = "lbl_FSP085_QuA_2_QuD_Pin7"
        Me.lbl_FSP085_QuA_2_QuD_Pin7.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin7.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin7.Text = "QuD_Trig"
        Me.lbl_FSP085_QuA_2_QuD_Pin7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_QuA_2_QuD_Pin6
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin6.Location = New System.Drawing.Point(775, 205)
        Me.lbl_FSP085_QuA_2_QuD_Pin6.Name = "lbl_FSP085_QuA_2_QuD_Pin6"
        Me.lbl_FSP085_QuA_2_QuD_Pin6.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin6.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin6.Text = "QuD_Status"
        Me.lbl_FSP085_QuA_2_QuD_Pin6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_QuA_2_QuD_Pin5
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin5.Location = New System.Drawing.Point(775, 180)
        Me.lbl_FSP085_QuA_2_QuD_Pin5.Name = "lbl_FSP085_QuA_2_QuD_Pin5"
        Me.lbl_FSP085_QuA_2_QuD_Pin5.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin5.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin5.Text = "Thr_Rem_Act"
        Me.lbl_FSP085_QuA_2_QuD_Pin5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_QuA_2_QuD_Pin4
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin4.Location = New System.Drawing.Point(775, 155)
        Me.lbl_FSP085_QuA_2_QuD_Pin4.Name = "lbl_FSP085_QuA_2_QuD_Pin4"
        Me.lbl_FSP085_QuA_2_QuD_Pin4.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin4.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin4.Text = "Fehler Versorgung"
        Me.lbl_FSP085_QuA_2_QuD_Pin4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_QuA_2_QuD_Pin3
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin3.Location = New System.Drawing.Point(775, 130)
        Me.lbl_FSP085_QuA_2_QuD_Pin3.Name = "lbl_FSP085_QuA_2_QuD_Pin3"
        Me.lbl_FSP085_QuA_2_QuD_Pin3.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin3.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin3.Text = "BoardType_Bit4"
        Me.lbl_FSP085_QuA_2_QuD_Pin3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_QuA_2_QuD_Pin2
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin2.Location = New System.Drawing.Point(775, 105)
        Me.lbl_FSP085_QuA_2_QuD_Pin2.Name = "lbl_FSP085_QuA_2_QuD_Pin2"
        Me.lbl_FSP085_QuA_2_QuD_Pin2.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin2.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin2.Text = "BoardType_Bit2"
        Me.lbl_FSP085_QuA_2_QuD_Pin2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_QuA_2_QuD_Pin1
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin1.Location = New System.Drawing.Point(775, 80)
        Me.lbl_FSP085_QuA_2_QuD_Pin1.Name = "lbl_FSP085_QuA_2_QuD_Pin1"
        Me.lbl_FSP085_QuA_2_QuD_Pin1.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin1.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin1.Text = "BoardType_Bit1"
        Me.lbl_FSP085_QuA_2_QuD_Pin1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FSP085_QuA_2_QuD_Pin0
        '
        Me.lbl_FSP085_QuA_2_QuD_Pin0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FSP085_QuA_2_QuD_Pin0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FSP085_QuA_2_QuD_Pin0.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FSP085_QuA_2_QuD_Pin0.Location = New System.Drawing.Point(775, 55)
        Me.lbl_FSP085_QuA_2_QuD_Pin0.Name = "lbl_FSP085_QuA_2_QuD_Pin0"
        Me.lbl_FSP085_QuA_2_QuD_Pin0.Size = New System.Drawing.Size(194, 25)
        Me.lbl_FSP085_QuA_2_QuD_Pin0.TabIndex = 397
        Me.lbl_FSP085_QuA_2_QuD_Pin0.Text = "BoardType_Bit0"
        Me.lbl_FSP085_QuA_2_QuD_Pin0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_FSP084_QuD_2_QuA_Pin4
        '
        Me.chk_FSP084_QuD_2_QuA_Pin4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP084_QuD_2_QuA_Pin4.Location = New System.Drawing.Point(168, 180)
        Me.chk_FSP084_QuD_2_QuA_Pin4.Name = "chk_FSP084_QuD_2_QuA_Pin4"
        Me.chk_FSP084_QuD_2_QuA_Pin4.Size = New System.Drawing.Size(111, 25)
        Me.chk_FSP084_QuD_2_QuA_Pin4.TabIndex = 0
        Me.chk_FSP084_QuD_2_QuA_Pin4.Text = "QuD_Reset"
        Me.chk_FSP084_QuD_2_QuA_Pin4.UseVisualStyleBackColor = True
        '
        'chk_FSP084_QuD_2_QuA_Pin3
        '
        Me.chk_FSP084_QuD_2_QuA_Pin3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP084_QuD_2_QuA_Pin3.Location = New System.Drawing.Point(168, 149)
        Me.chk_FSP084_QuD_2_QuA_Pin3.Name = "chk_FSP084_QuD_2_QuA_Pin3"
        Me.chk_FSP084_QuD_2_QuA_Pin3.Size = New System.Drawing.Size(111, 25)
        Me.chk_FSP084_QuD_2_QuA_Pin3.TabIndex = 0
        Me.chk_FSP084_QuD_2_QuA_Pin3.Text = "Test_CH4"
        Me.chk_FSP084_QuD_2_QuA_Pin3.UseVisualStyleBackColor = True
        '
        'chk_FSP084_QuD_2_QuA_Pin2
        '
        Me.chk_FSP084_QuD_2_QuA_Pin2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP084_QuD_2_QuA_Pin2.Location = New System.Drawing.Point(168, 118)
        Me.chk_FSP084_QuD_2_QuA_Pin2.Name = "chk_FSP084_QuD_2_QuA_Pin2"
        Me.chk_FSP084_QuD_2_QuA_Pin2.Size = New System.Drawing.Size(111, 25)
        Me.chk_FSP084_QuD_2_QuA_Pin2.TabIndex = 0
        Me.chk_FSP084_QuD_2_QuA_Pin2.Text = "Test_CH3"
        Me.chk_FSP084_QuD_2_QuA_Pin2.UseVisualStyleBackColor = True
        '
        'chk_FSP084_QuD_2_QuA_Pin1
        '
        Me.chk_FSP084_QuD_2_QuA_Pin1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP084_QuD_2_QuA_Pin1.Location = New System.Drawing.Point(168, 87)
        Me.chk_FSP084_QuD_2_QuA_Pin1.Name = "chk_FSP084_QuD_2_QuA_Pin1"
        Me.chk_FSP084_QuD_2_QuA_Pin1.Size = New System.Drawing.Size(111, 25)
        Me.chk_FSP084_QuD_2_QuA_Pin1.TabIndex = 0
        Me.chk_FSP084_QuD_2_QuA_Pin1.Text = "Test_CH2"
        Me.chk_FSP084_QuD_2_QuA_Pin1.UseVisualStyleBackColor = True
        '
        'chk_FSP084_QuD_2_QuA_Pin0
        '
        Me.chk_FSP084_QuD_2_QuA_Pin0.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_FSP084_QuD_2_QuA_Pin0.Location = New System.Drawing.Point(168, 55)
        Me.chk_FSP084_QuD_2_QuA_Pin0.Name = "chk_FSP084_QuD_2_QuA_Pin0"
        Me.chk_FSP084_QuD_2_QuA_Pin0.Size = New System.Drawing.Size(111, 25)
        Me.chk_FSP084_QuD_2_QuA_Pin0.TabIndex = 0
        Me.chk_FSP084_QuD_2_QuA_Pin0.Text = "Test_CH1"
        Me.chk_FSP084_QuD_2_QuA_Pin0.UseVisualStyleBackColor = True
        '
        'tab_TabPage_EEPROM
        '
        Me.tab_TabPage_EEPROM.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_TabPage_EEPROM.Controls.Add(Me.lbl_WriteEEPROM_Details)
        Me.tab_TabPage_EEPROM.Controls.Add(Me.lbl_WriteEEPROM_Headline)
        Me.tab_TabPage_EEPROM.Controls.Add(Me.btn_WriteEEPROM)
        Me.tab_TabPage_EEPROM.Location = New System.Drawing.Point(4, 22)
        Me.tab_TabPage_EEPROM.Name = "tab_TabPage_EEPROM"
        Me.tab_TabPage_EEPROM.Size = New System.Drawing.Size(1238, 622)
        Me.tab_TabPage_EEPROM.TabIndex = 4
        Me.tab_TabPage_EEPROM.Text = "EEPROM"
        '
        'lbl_WriteEEPROM_Details
        '
        Me.lbl_WriteEEPROM_Details.AutoSize = True
        Me.lbl_WriteEEPROM_Details.Location = New System.Drawing.Point(29, 38)
        Me.lbl_WriteEEPROM_Details.Name = "lbl_WriteEEPROM_Details"
        Me.lbl_WriteEEPROM_Details.Size = New System.Drawing.Size(501, 143)
        Me.lbl_WriteEEPROM_Details.TabIndex = 1
        Me.lbl_WriteEEPROM_Details.Text = resources.GetString("lbl_WriteEEPROM_Details.Text")
        '
        'lbl_WriteEEPROM_Headline
        '
        Me.lbl_WriteEEPROM_Headline.AutoSize = True
        Me.lbl_WriteEEPROM_Headline.Location = New System.Drawing.Point(29, 16)
        Me.lbl_WriteEEPROM_Headline.Name = "lbl_WriteEEPROM_Headline"
        Me.lbl_WriteEEPROM_Headline.Size = New System.Drawing.Size(409, 13)
        Me.lbl_WriteEEPROM_Headline.TabIndex = 1
        Me.lbl_WriteEEPROM_Headline.Text = "Pressing the button below will programm the following FSP content into the EEPROM" & _
    ":"
        '
        'btn_WriteEEPROM
        '
        Me.btn_WriteEEPROM.Location = New System.Drawing.Point(32, 191)
        Me.btn_WriteEEPROM.Name = "btn_WriteEEPROM"
        Me.btn_WriteEEPROM.Size = New System.Drawing.Size(325, 23)
        Me.btn_WriteEEPROM.TabIndex = 0
        Me.btn_WriteEEPROM.Text = "Write the content above into EEPROM"
        Me.btn_WriteEEPROM.UseVisualStyleBackColor = True
        '
        'frm_FPGA_QuD_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1270, 671)
        Me.Controls.Add(Me.tab_TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm_FPGA_QuD_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "FPGA QuD"
        Me.tab_TabControl.ResumeLayout(False)
        Me.tab_TabPage_Environment.ResumeLayout(False)
        Me.tab_TabPage_Environment.PerformLayout()
        Me.tab_TabPage_ADCs.ResumeLayout(False)
        Me.tab_TabPage_ADCs.PerformLayout()
        Me.tab_TabPage_DACs.ResumeLayout(False)
        Me.tab_TabPage_DACs.PerformLayout()
        Me.tab_TabPage_IO.ResumeLayout(False)
        Me.tab_TabPage_EEPROM.ResumeLayout(False)
        Me.tab_TabPage_EEPROM.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
