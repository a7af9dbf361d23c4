Namespace Power_Config_Advanced
Partial Class uc_SPI_ADC_Module_03_00
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_SPI_ADC_Module_03_00))
        Me.lbl_SPIModuleID = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleID_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleSerialNumber_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleSerialNumber = New System.Windows.Forms.Label()
        Me.pb_ModuleImage = New System.Windows.Forms.PictureBox()
        Me.lbl_ADCInputsDesc = New System.Windows.Forms.Label()
        Me.lbl_InputsActualValuesDesc = New System.Windows.Forms.Label()
        Me.Timer750ms = New System.Windows.Forms.Timer(Me.components)
        Me.chk_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_SPIModuleVersion_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleVersion = New System.Windows.Forms.Label()
        Me.lbl_ADCActInDescCH1 = New System.Windows.Forms.Label()
        Me.lbl_ADCActInDescCH2 = New System.Windows.Forms.Label()
        Me.lbl_ADCActInDescCH3 = New System.Windows.Forms.Label()
        Me.lbl_ADCActInDescCH4 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_ADCsOffset = New System.Windows.Forms.Label()
        Me.lbl_ADC1to4OffsetDesc = New System.Windows.Forms.Label()
        Me.lbl_ADC1to4GainDesc = New System.Windows.Forms.Label()
        Me.lbl_ADCsGain = New System.Windows.Forms.Label()
        Me.lbl_ADCDescOGT_1 = New System.Windows.Forms.Label()
        Me.lbl_ADCDescOGT_2 = New System.Windows.Forms.Label()
        Me.lbl_ADCDescOGT_3 = New System.Windows.Forms.Label()
        Me.lbl_ADCDescOGT_4 = New System.Windows.Forms.Label()
        Me.lbl_ADC1to4NegThresDesc = New System.Windows.Forms.Label()
        Me.lbl_ADC1to4PosThresDesc = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrsh_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrsh_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrsh_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrsh_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrsh_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrsh_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrsh_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrsh_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ADCActInCH1 = New System.Windows.Forms.Label()
        Me.lbl_ADCActInCH2 = New System.Windows.Forms.Label()
        Me.lbl_ADCActInCH3 = New System.Windows.Forms.Label()
        Me.lbl_ADCActInCH4 = New System.Windows.Forms.Label()
        Me.tbo_ADCSignalNameCH1 = New System.Windows.Forms.TextBox()
        Me.tbo_ADCSignalNameCH2 = New System.Windows.Forms.TextBox()
        Me.tbo_ADCSignalNameCH3 = New System.Windows.Forms.TextBox()
        Me.tbo_ADCSignalNameCH4 = New System.Windows.Forms.TextBox()
        Me.lbl_ADCPosCompPend_1 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosCompPend_2 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosCompPend_3 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosCompPend_4 = New System.Windows.Forms.Label()
        Me.lbl_PosPend = New System.Windows.Forms.Label()
        Me.lbl_NegPend = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompPend_1 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompPend_2 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompPend_3 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompPend_4 = New System.Windows.Forms.Label()
        Me.lbl_PosMemorized = New System.Windows.Forms.Label()
        Me.lbl_NegMemorized = New System.Windows.Forms.Label()
        Me.lbl_ADCPosCompLat_1 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosCompLat_2 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosCompLat_3 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosCompLat_4 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompLat_1 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompLat_2 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompLat_3 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegCompLat_4 = New System.Windows.Forms.Label()
        Me.lbl_Names = New System.Windows.Forms.Label()
        Me.lbl_ADCOffsetsGainsThresholdsRect = New System.Windows.Forms.Label()
        Me.lbl_ADCOffsetGainThresholds_Headline = New System.Windows.Forms.Label()
        Me.lbl_InterlocksRect = New System.Windows.Forms.Label()
        Me.lbl_InterlocksHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCDescInterlocks_1 = New System.Windows.Forms.Label()
        Me.lbl_ADCDescInterlocks_2 = New System.Windows.Forms.Label()
        Me.lbl_ADCDescInterlocks_3 = New System.Windows.Forms.Label()
        Me.lbl_ADCDescInterlocks_4 = New System.Windows.Forms.Label()
        Me.lbl_PendingInterlocks = New System.Windows.Forms.Label()
        Me.lbl_MemorizedInterlocks = New System.Windows.Forms.Label()
        Me.chk_16xAverage_ADC = New System.Windows.Forms.CheckBox()
        Me.lbl_16xAverage_ADCx = New System.Windows.Forms.Label()
        Me.lbl_Averaging_Rect = New System.Windows.Forms.Label()
        Me.lvl_AveragingHeadline = New System.Windows.Forms.Label()
        Me.lbl_Offset_Line = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbo_UserGainCH3 = New System.Windows.Forms.TextBox()
        Me.tbo_UserGainCH2 = New System.Windows.Forms.TextBox()
        Me.tbo_UserGainCH1 = New System.Windows.Forms.TextBox()
        Me.tbo_UserGainCH4 = New System.Windows.Forms.TextBox()
        Me.lbl_ScaledValueCH1 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValueCH2 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValueCH3 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValueCH4 = New System.Windows.Forms.Label()
        Me.lbl_EqualCH1 = New System.Windows.Forms.Label()
        Me.lbl_EqualCH2 = New System.Windows.Forms.Label()
        Me.lbl_EqualCH3 = New System.Windows.Forms.Label()
        Me.lbl_EqualCH4 = New System.Windows.Forms.Label()
        Me.lbl_UserOffsetAndGainCompansationRect = New System.Windows.Forms.Label()
        Me.lbl_UserOffsetAndGainCompansationHeadline = New System.Windows.Forms.Label()
        Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM = New System.Windows.Forms.Button()
        Me.tbo_UserOffsetCH4 = New System.Windows.Forms.TextBox()
        Me.tbo_UserOffsetCH3 = New System.Windows.Forms.TextBox()
        Me.tbo_UserOffsetCH2 = New System.Windows.Forms.TextBox()
        Me.tbo_UserOffsetCH1 = New System.Windows.Forms.TextBox()
        Me.lbl_UserOffset = New System.Windows.Forms.Label()
        Me.lbl_UserGain = New System.Windows.Forms.Label()
        Me.lbl_ADCCH4 = New System.Windows.Forms.Label()
        Me.lbl_ADCCH3 = New System.Windows.Forms.Label()
        Me.lbl_ADCCH2 = New System.Windows.Forms.Label()
        Me.lbl_ADCCH1 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValues = New System.Windows.Forms.Label()
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM = New System.Windows.Forms.Button()
        Me.lbl_OffsetV = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrshV_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrshV_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrshV_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ADCNegTrshV_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrshV_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrshV_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrshV_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ADCPosTrshV_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValueVCH1 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValueVCH2 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValueVCH3 = New System.Windows.Forms.Label()
        Me.lbl_ScaledValueVCH4 = New System.Windows.Forms.Label()
        Me.lbl_ADCCHHeadline = New System.Windows.Forms.Label()
        Me.lbl_InputsGainOffsetCorrValuesDesc = New System.Windows.Forms.Label()
        Me.MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_SPIModuleID
        '
        Me.lbl_SPIModuleID.BackColor = System.Drawing.Color.White
        Me.lbl_SPIModuleID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SPIModuleID.Location = New System.Drawing.Point(18, 59)
        Me.lbl_SPIModuleID.Name = "lbl_SPIModuleID"
        Me.lbl_SPIModuleID.Size = New System.Drawing.Size(89, 23)
        Me.lbl_SPIModuleID.TabIndex = 627
        Me.lbl_SPIModuleID.Text = "Activate ""Refre"
        Me.lbl_SPIModuleID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SPIModuleID_HeadLine
        '
        Me.lbl_SPIModuleID_HeadLine.AutoSize = True
        Me.lbl_SPIModuleID_HeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SPIModuleID_HeadLine.Location = New System.Drawing.Point(15, 44)
        Me.lbl_SPIModuleID_HeadLine.Name = "lbl_SPIModuleID_HeadLine"
        Me.lbl_SPIModuleID_HeadLine.Size = New System.Drawing.Size(89, 13)
        Me.lbl_SPIModuleID_HeadLine.TabIndex = 622
        Me.lbl_SPIModuleID_HeadLine.Text = "SPI Module ID"
        '
        'lbl_SPIModuleSerialNumber_HeadLine
        '
        Me.lbl_SPIModuleSerialNumber_HeadLine.AutoSize = True
        Me.lbl_SPIModuleSerialNumber_HeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SPIModuleSerialNumber_HeadLine.Location = New System.Drawing.Point(15, 85)
        Me.lbl_SPIModuleSerialNumber_HeadLine.Name = "lbl_SPIModuleSerialNumber_HeadLine"
        Me.lbl_SPIModuleSerialNumber_HeadLine.Size = New System.Drawing.Size(155, 13)
        Me.lbl_SPIModuleSerialNumber_HeadLine.TabIndex = 622
        Me.lbl_SPIModuleSerialNumber_HeadLine.Text = "SPI Module Serial Number"
        '
        'lbl_SPIModuleSerialNumber
        '
        Me.lbl_SPIModuleSerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_SPIModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SPIModuleSerialNumber.Location = New System.Drawing.Point(18, 100)
        Me.lbl_SPIModuleSerialNumber.Name = "lbl_SPIModuleSerialNumber"
        Me.lbl_SPIModuleSerialNumber.Size = New System.Drawing.Size(170, 23)
        Me.lbl_SPIModuleSerialNumber.TabIndex = 627
        Me.lbl_SPIModuleSerialNumber.Text = "...to see this values."
        Me.lbl_SPIModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pb_ModuleImage
        '
        Me.pb_ModuleImage.ErrorImage = Nothing
        Me.pb_ModuleImage.Image = CType(resources.GetObject("pb_ModuleImage.Image"), System.Drawing.Image)
        Me.pb_ModuleImage.Location = New System.Drawing.Point(377, 38)
        Me.pb_ModuleImage.Name = "pb_ModuleImage"
        Me.pb_ModuleImage.Size = New System.Drawing.Size(600, 441)
        Me.pb_ModuleImage.TabIndex = 628
        Me.pb_ModuleImage.TabStop = False
        '
        'lbl_ADCInputsDesc
        '
        Me.lbl_ADCInputsDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCInputsDesc.Location = New System.Drawing.Point(662, 520)
        Me.lbl_ADCInputsDesc.Name = "lbl_ADCInputsDesc"
        Me.lbl_ADCInputsDesc.Size = New System.Drawing.Size(315, 27)
        Me.lbl_ADCInputsDesc.TabIndex = 627
        Me.lbl_ADCInputsDesc.Text = "----------------------------- ADC Inputs ------------------------------"
        Me.lbl_ADCInputsDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InputsActualValuesDesc
        '
        Me.lbl_InputsActualValuesDesc.AutoSize = True
        Me.lbl_InputsActualValuesDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InputsActualValuesDesc.Location = New System.Drawing.Point(545, 506)
        Me.lbl_InputsActualValuesDesc.Name = "lbl_InputsActualValuesDesc"
        Me.lbl_InputsActualValuesDesc.Size = New System.Drawing.Size(116, 13)
        Me.lbl_InputsActualValuesDesc.TabIndex = 627
        Me.lbl_InputsActualValuesDesc.Text = "Actual (raw) values"
        Me.lbl_InputsActualValuesDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer750ms
        '
        Me.Timer750ms.Interval = 750
        '
        'chk_LiveView
        '
        Me.chk_LiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_LiveView.Location = New System.Drawing.Point(377, 488)
        Me.chk_LiveView.Name = "chk_LiveView"
        Me.chk_LiveView.Size = New System.Drawing.Size(128, 49)
        Me.chk_LiveView.TabIndex = 11
        Me.chk_LiveView.Text = "Live View"
        Me.chk_LiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_LiveView.UseVisualStyleBackColor = True
        '
        'lbl_SPIModuleVersion_HeadLine
        '
        Me.lbl_SPIModuleVersion_HeadLine.AutoSize = True
        Me.lbl_SPIModuleVersion_HeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SPIModuleVersion_HeadLine.Location = New System.Drawing.Point(116, 44)
        Me.lbl_SPIModuleVersion_HeadLine.Name = "lbl_SPIModuleVersion_HeadLine"
        Me.lbl_SPIModuleVersion_HeadLine.Size = New System.Drawing.Size(118, 13)
        Me.lbl_SPIModuleVersion_HeadLine.TabIndex = 622
        Me.lbl_SPIModuleVersion_HeadLine.Text = "SPI Module Version"
        '
        'lbl_SPIModuleVersion
        '
        Me.lbl_SPIModuleVersion.BackColor = System.Drawing.Color.White
        Me.lbl_SPIModuleVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SPIModuleVersion.Location = New System.Drawing.Point(119, 59)
        Me.lbl_SPIModuleVersion.Name = "lbl_SPIModuleVersion"
        Me.lbl_SPIModuleVersion.Size = New System.Drawing.Size(89, 23)
        Me.lbl_SPIModuleVersion.TabIndex = 627
        Me.lbl_SPIModuleVersion.Text = "shing Values""..."
        Me.lbl_SPIModuleVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCActInDescCH1
        '
        Me.lbl_ADCActInDescCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCActInDescCH1.Location = New System.Drawing.Point(714, 482)
        Me.lbl_ADCActInDescCH1.Name = "lbl_ADCActInDescCH1"
        Me.lbl_ADCActInDescCH1.Size = New System.Drawing.Size(22, 19)
        Me.lbl_ADCActInDescCH1.TabIndex = 627
        Me.lbl_ADCActInDescCH1.Text = "01"
        Me.lbl_ADCActInDescCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCActInDescCH2
        '
        Me.lbl_ADCActInDescCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCActInDescCH2.Location = New System.Drawing.Point(794, 482)
        Me.lbl_ADCActInDescCH2.Name = "lbl_ADCActInDescCH2"
        Me.lbl_ADCActInDescCH2.Size = New System.Drawing.Size(22, 19)
        Me.lbl_ADCActInDescCH2.TabIndex = 627
        Me.lbl_ADCActInDescCH2.Text = "02"
        Me.lbl_ADCActInDescCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCActInDescCH3
        '
        Me.lbl_ADCActInDescCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCActInDescCH3.Location = New System.Drawing.Point(874, 482)
        Me.lbl_ADCActInDescCH3.Name = "lbl_ADCActInDescCH3"
        Me.lbl_ADCActInDescCH3.Size = New System.Drawing.Size(22, 19)
        Me.lbl_ADCActInDescCH3.TabIndex = 627
        Me.lbl_ADCActInDescCH3.Text = "03"
        Me.lbl_ADCActInDescCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCActInDescCH4
        '
        Me.lbl_ADCActInDescCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCActInDescCH4.Location = New System.Drawing.Point(954, 482)
        Me.lbl_ADCActInDescCH4.Name = "lbl_ADCActInDescCH4"
        Me.lbl_ADCActInDescCH4.Size = New System.Drawing.Size(22, 19)
        Me.lbl_ADCActInDescCH4.TabIndex = 627
        Me.lbl_ADCActInDescCH4.Text = "04"
        Me.lbl_ADCActInDescCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 7000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        '
        'lbl_ADCsOffset
        '
        Me.lbl_ADCsOffset.BackColor = System.Drawing.Color.White
        Me.lbl_ADCsOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCsOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCsOffset.Location = New System.Drawing.Point(65, 188)
        Me.lbl_ADCsOffset.Name = "lbl_ADCsOffset"
        Me.lbl_ADCsOffset.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCsOffset.TabIndex = 650
        Me.lbl_ADCsOffset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC1to4OffsetDesc
        '
        Me.lbl_ADC1to4OffsetDesc.AutoSize = True
        Me.lbl_ADC1to4OffsetDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC1to4OffsetDesc.Location = New System.Drawing.Point(77, 146)
        Me.lbl_ADC1to4OffsetDesc.Name = "lbl_ADC1to4OffsetDesc"
        Me.lbl_ADC1to4OffsetDesc.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ADC1to4OffsetDesc.TabIndex = 627
        Me.lbl_ADC1to4OffsetDesc.Text = "Offset"
        Me.lbl_ADC1to4OffsetDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC1to4GainDesc
        '
        Me.lbl_ADC1to4GainDesc.AutoSize = True
        Me.lbl_ADC1to4GainDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC1to4GainDesc.Location = New System.Drawing.Point(152, 146)
        Me.lbl_ADC1to4GainDesc.Name = "lbl_ADC1to4GainDesc"
        Me.lbl_ADC1to4GainDesc.Size = New System.Drawing.Size(29, 13)
        Me.lbl_ADC1to4GainDesc.TabIndex = 627
        Me.lbl_ADC1to4GainDesc.Text = "Gain"
        Me.lbl_ADC1to4GainDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCsGain
        '
        Me.lbl_ADCsGain.BackColor = System.Drawing.Color.White
        Me.lbl_ADCsGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCsGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCsGain.Location = New System.Drawing.Point(140, 188)
        Me.lbl_ADCsGain.Name = "lbl_ADCsGain"
        Me.lbl_ADCsGain.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCsGain.TabIndex = 650
        Me.lbl_ADCsGain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCDescOGT_1
        '
        Me.lbl_ADCDescOGT_1.AutoSize = True
        Me.lbl_ADCDescOGT_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescOGT_1.Location = New System.Drawing.Point(21, 162)
        Me.lbl_ADCDescOGT_1.Name = "lbl_ADCDescOGT_1"
        Me.lbl_ADCDescOGT_1.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescOGT_1.TabIndex = 627
        Me.lbl_ADCDescOGT_1.Text = "ADC1"
        Me.lbl_ADCDescOGT_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCDescOGT_2
        '
        Me.lbl_ADCDescOGT_2.AutoSize = True
        Me.lbl_ADCDescOGT_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescOGT_2.Location = New System.Drawing.Point(21, 182)
        Me.lbl_ADCDescOGT_2.Name = "lbl_ADCDescOGT_2"
        Me.lbl_ADCDescOGT_2.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescOGT_2.TabIndex = 627
        Me.lbl_ADCDescOGT_2.Text = "ADC2"
        Me.lbl_ADCDescOGT_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCDescOGT_3
        '
        Me.lbl_ADCDescOGT_3.AutoSize = True
        Me.lbl_ADCDescOGT_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescOGT_3.Location = New System.Drawing.Point(21, 202)
        Me.lbl_ADCDescOGT_3.Name = "lbl_ADCDescOGT_3"
        Me.lbl_ADCDescOGT_3.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescOGT_3.TabIndex = 627
        Me.lbl_ADCDescOGT_3.Text = "ADC3"
        Me.lbl_ADCDescOGT_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCDescOGT_4
        '
        Me.lbl_ADCDescOGT_4.AutoSize = True
        Me.lbl_ADCDescOGT_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescOGT_4.Location = New System.Drawing.Point(21, 222)
        Me.lbl_ADCDescOGT_4.Name = "lbl_ADCDescOGT_4"
        Me.lbl_ADCDescOGT_4.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescOGT_4.TabIndex = 627
        Me.lbl_ADCDescOGT_4.Text = "ADC4"
        Me.lbl_ADCDescOGT_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADC1to4NegThresDesc
        '
        Me.lbl_ADC1to4NegThresDesc.AutoSize = True
        Me.lbl_ADC1to4NegThresDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC1to4NegThresDesc.Location = New System.Drawing.Point(211, 146)
        Me.lbl_ADC1to4NegThresDesc.Name = "lbl_ADC1to4NegThresDesc"
        Me.lbl_ADC1to4NegThresDesc.Size = New System.Drawing.Size(64, 13)
        Me.lbl_ADC1to4NegThresDesc.TabIndex = 627
        Me.lbl_ADC1to4NegThresDesc.Text = "- neg. Trsh.-"
        Me.lbl_ADC1to4NegThresDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC1to4PosThresDesc
        '
        Me.lbl_ADC1to4PosThresDesc.AutoSize = True
        Me.lbl_ADC1to4PosThresDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC1to4PosThresDesc.Location = New System.Drawing.Point(289, 146)
        Me.lbl_ADC1to4PosThresDesc.Name = "lbl_ADC1to4PosThresDesc"
        Me.lbl_ADC1to4PosThresDesc.Size = New System.Drawing.Size(63, 13)
        Me.lbl_ADC1to4PosThresDesc.TabIndex = 627
        Me.lbl_ADC1to4PosThresDesc.Text = "- pos. Trsh.-"
        Me.lbl_ADC1to4PosThresDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCNegTrsh_CH1
        '
        Me.lbl_ADCNegTrsh_CH1.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegTrsh_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegTrsh_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrsh_CH1.Location = New System.Drawing.Point(215, 159)
        Me.lbl_ADCNegTrsh_CH1.Name = "lbl_ADCNegTrsh_CH1"
        Me.lbl_ADCNegTrsh_CH1.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCNegTrsh_CH1.TabIndex = 650
        Me.lbl_ADCNegTrsh_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCPosTrsh_CH1
        '
        Me.lbl_ADCPosTrsh_CH1.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosTrsh_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosTrsh_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrsh_CH1.Location = New System.Drawing.Point(290, 159)
        Me.lbl_ADCPosTrsh_CH1.Name = "lbl_ADCPosTrsh_CH1"
        Me.lbl_ADCPosTrsh_CH1.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCPosTrsh_CH1.TabIndex = 650
        Me.lbl_ADCPosTrsh_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCNegTrsh_CH2
        '
        Me.lbl_ADCNegTrsh_CH2.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegTrsh_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegTrsh_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrsh_CH2.Location = New System.Drawing.Point(215, 179)
        Me.lbl_ADCNegTrsh_CH2.Name = "lbl_ADCNegTrsh_CH2"
        Me.lbl_ADCNegTrsh_CH2.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCNegTrsh_CH2.TabIndex = 650
        Me.lbl_ADCNegTrsh_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCPosTrsh_CH2
        '
        Me.lbl_ADCPosTrsh_CH2.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosTrsh_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosTrsh_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrsh_CH2.Location = New System.Drawing.Point(290, 179)
        Me.lbl_ADCPosTrsh_CH2.Name = "lbl_ADCPosTrsh_CH2"
        Me.lbl_ADCPosTrsh_CH2.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCPosTrsh_CH2.TabIndex = 650
        Me.lbl_ADCPosTrsh_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCNegTrsh_CH3
        '
        Me.lbl_ADCNegTrsh_CH3.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegTrsh_CH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegTrsh_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrsh_CH3.Location = New System.Drawing.Point(215, 199)
        Me.lbl_ADCNegTrsh_CH3.Name = "lbl_ADCNegTrsh_CH3"
        Me.lbl_ADCNegTrsh_CH3.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCNegTrsh_CH3.TabIndex = 650
        Me.lbl_ADCNegTrsh_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCPosTrsh_CH3
        '
        Me.lbl_ADCPosTrsh_CH3.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosTrsh_CH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosTrsh_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrsh_CH3.Location = New System.Drawing.Point(290, 199)
        Me.lbl_ADCPosTrsh_CH3.Name = "lbl_ADCPosTrsh_CH3"
        Me.lbl_ADCPosTrsh_CH3.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCPosTrsh_CH3.TabIndex = 650
        Me.lbl_ADCPosTrsh_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCNegTrsh_CH4
        '
        Me.lbl_ADCNegTrsh_CH4.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegTrsh_CH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegTrsh_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrsh_CH4.Location = New System.Drawing.Point(215, 219)
        Me.lbl_ADCNegTrsh_CH4.Name = "lbl_ADCNegTrsh_CH4"
        Me.lbl_ADCNegTrsh_CH4.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCNegTrsh_CH4.TabIndex = 650
        Me.lbl_ADCNegTrsh_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCPosTrsh_CH4
        '
        Me.lbl_ADCPosTrsh_CH4.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosTrsh_CH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosTrsh_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrsh_CH4.Location = New System.Drawing.Point(290, 219)
        Me.lbl_ADCPosTrsh_CH4.Name = "lbl_ADCPosTrsh_CH4"
        Me.lbl_ADCPosTrsh_CH4.Size = New System.Drawing.Size(60, 20)
        Me.lbl_ADCPosTrsh_CH4.TabIndex = 650
        Me.lbl_ADCPosTrsh_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCActInCH1
        '
        Me.lbl_ADCActInCH1.BackColor = System.Drawing.Color.White
        Me.lbl_ADCActInCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCActInCH1.Location = New System.Drawing.Point(662, 502)
        Me.lbl_ADCActInCH1.Name = "lbl_ADCActInCH1"
        Me.lbl_ADCActInCH1.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ADCActInCH1.TabIndex = 627
        Me.lbl_ADCActInCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCActInCH2
        '
        Me.lbl_ADCActInCH2.BackColor = System.Drawing.Color.White
        Me.lbl_ADCActInCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCActInCH2.Location = New System.Drawing.Point(742, 502)
        Me.lbl_ADCActInCH2.Name = "lbl_ADCActInCH2"
        Me.lbl_ADCActInCH2.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ADCActInCH2.TabIndex = 627
        Me.lbl_ADCActInCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCActInCH3
        '
        Me.lbl_ADCActInCH3.BackColor = System.Drawing.Color.White
        Me.lbl_ADCActInCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCActInCH3.Location = New System.Drawing.Point(822, 502)
        Me.lbl_ADCActInCH3.Name = "lbl_ADCActInCH3"
        Me.lbl_ADCActInCH3.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ADCActInCH3.TabIndex = 627
        Me.lbl_ADCActInCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCActInCH4
        '
        Me.lbl_ADCActInCH4.BackColor = System.Drawing.Color.White
        Me.lbl_ADCActInCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCActInCH4.Location = New System.Drawing.Point(902, 502)
        Me.lbl_ADCActInCH4.Name = "lbl_ADCActInCH4"
        Me.lbl_ADCActInCH4.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ADCActInCH4.TabIndex = 627
        Me.lbl_ADCActInCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ADCSignalNameCH1
        '
        Me.tbo_ADCSignalNameCH1.Location = New System.Drawing.Point(419, 570)
        Me.tbo_ADCSignalNameCH1.Name = "tbo_ADCSignalNameCH1"
        Me.tbo_ADCSignalNameCH1.Size = New System.Drawing.Size(135, 20)
        Me.tbo_ADCSignalNameCH1.TabIndex = 12
        '
        'tbo_ADCSignalNameCH2
        '
        Me.tbo_ADCSignalNameCH2.Location = New System.Drawing.Point(560, 570)
        Me.tbo_ADCSignalNameCH2.Name = "tbo_ADCSignalNameCH2"
        Me.tbo_ADCSignalNameCH2.Size = New System.Drawing.Size(135, 20)
        Me.tbo_ADCSignalNameCH2.TabIndex = 13
        '
        'tbo_ADCSignalNameCH3
        '
        Me.tbo_ADCSignalNameCH3.Location = New System.Drawing.Point(701, 570)
        Me.tbo_ADCSignalNameCH3.Name = "tbo_ADCSignalNameCH3"
        Me.tbo_ADCSignalNameCH3.Size = New System.Drawing.Size(135, 20)
        Me.tbo_ADCSignalNameCH3.TabIndex = 14
        '
        'tbo_ADCSignalNameCH4
        '
        Me.tbo_ADCSignalNameCH4.Location = New System.Drawing.Point(842, 570)
        Me.tbo_ADCSignalNameCH4.Name = "tbo_ADCSignalNameCH4"
        Me.tbo_ADCSignalNameCH4.Size = New System.Drawing.Size(135, 20)
        Me.tbo_ADCSignalNameCH4.TabIndex = 15
        '
        'lbl_ADCPosCompPend_1
        '
        Me.lbl_ADCPosCompPend_1.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompPend_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompPend_1.Location = New System.Drawing.Point(98, 286)
        Me.lbl_ADCPosCompPend_1.Name = "lbl_ADCPosCompPend_1"
        Me.lbl_ADCPosCompPend_1.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompPend_1.TabIndex = 627
        Me.lbl_ADCPosCompPend_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCPosCompPend_2
        '
        Me.lbl_ADCPosCompPend_2.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompPend_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompPend_2.Location = New System.Drawing.Point(98, 306)
        Me.lbl_ADCPosCompPend_2.Name = "lbl_ADCPosCompPend_2"
        Me.lbl_ADCPosCompPend_2.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompPend_2.TabIndex = 627
        Me.lbl_ADCPosCompPend_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCPosCompPend_3
        '
        Me.lbl_ADCPosCompPend_3.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompPend_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompPend_3.Location = New System.Drawing.Point(98, 326)
        Me.lbl_ADCPosCompPend_3.Name = "lbl_ADCPosCompPend_3"
        Me.lbl_ADCPosCompPend_3.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompPend_3.TabIndex = 627
        Me.lbl_ADCPosCompPend_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCPosCompPend_4
        '
        Me.lbl_ADCPosCompPend_4.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompPend_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompPend_4.Location = New System.Drawing.Point(98, 346)
        Me.lbl_ADCPosCompPend_4.Name = "lbl_ADCPosCompPend_4"
        Me.lbl_ADCPosCompPend_4.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompPend_4.TabIndex = 627
        Me.lbl_ADCPosCompPend_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_PosPend
        '
        Me.lbl_PosPend.AutoSize = True
        Me.lbl_PosPend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PosPend.Location = New System.Drawing.Point(95, 271)
        Me.lbl_PosPend.Name = "lbl_PosPend"
        Me.lbl_PosPend.Size = New System.Drawing.Size(28, 13)
        Me.lbl_PosPend.TabIndex = 627
        Me.lbl_PosPend.Text = "Pos."
        Me.lbl_PosPend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_NegPend
        '
        Me.lbl_NegPend.AutoSize = True
        Me.lbl_NegPend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NegPend.Location = New System.Drawing.Point(146, 271)
        Me.lbl_NegPend.Name = "lbl_NegPend"
        Me.lbl_NegPend.Size = New System.Drawing.Size(30, 13)
        Me.lbl_NegPend.TabIndex = 627
        Me.lbl_NegPend.Text = "Neg."
        Me.lbl_NegPend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCNegCompPend_1
        '
        Me.lbl_ADCNegCompPend_1.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompPend_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompPend_1.Location = New System.Drawing.Point(149, 286)
        Me.lbl_ADCNegCompPend_1.Name = "lbl_ADCNegCompPend_1"
        Me.lbl_ADCNegCompPend_1.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompPend_1.TabIndex = 627
        Me.lbl_ADCNegCompPend_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCNegCompPend_2
        '
        Me.lbl_ADCNegCompPend_2.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompPend_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompPend_2.Location = New System.Drawing.Point(149, 306)
        Me.lbl_ADCNegCompPend_2.Name = "lbl_ADCNegCompPend_2"
        Me.lbl_ADCNegCompPend_2.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompPend_2.TabIndex = 627
        Me.lbl_ADCNegCompPend_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCNegCompPend_3
        '
        Me.lbl_ADCNegCompPend_3.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompPend_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompPend_3.Location = New System.Drawing.Point(149, 326)
        Me.lbl_ADCNegCompPend_3.Name = "lbl_ADCNegCompPend_3"
        Me.lbl_ADCNegCompPend_3.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompPend_3.TabIndex = 627
        Me.lbl_ADCNegCompPend_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCNegCompPend_4
        '
        Me.lbl_ADCNegCompPend_4.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompPend_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompPend_4.Location = New System.Drawing.Point(149, 346)
        Me.lbl_ADCNegCompPend_4.Name = "lbl_ADCNegCompPend_4"
        Me.lbl_ADCNegCompPend_4.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompPend_4.TabIndex = 627
        Me.lbl_ADCNegCompPend_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_PosMemorized
        '
        Me.lbl_PosMemorized.AutoSize = True
        Me.lbl_PosMemorized.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PosMemorized.Location = New System.Drawing.Point(197, 271)
        Me.lbl_PosMemorized.Name = "lbl_PosMemorized"
        Me.lbl_PosMemorized.Size = New System.Drawing.Size(28, 13)
        Me.lbl_PosMemorized.TabIndex = 627
        Me.lbl_PosMemorized.Text = "Pos."
        Me.lbl_PosMemorized.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_NegMemorized
        '
        Me.lbl_NegMemorized.AutoSize = True
        Me.lbl_NegMemorized.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NegMemorized.Location = New System.Drawing.Point(248, 271)
        Me.lbl_NegMemorized.Name = "lbl_NegMemorized"
        Me.lbl_NegMemorized.Size = New System.Drawing.Size(30, 13)
        Me.lbl_NegMemorized.TabIndex = 627
        Me.lbl_NegMemorized.Text = "Neg."
        Me.lbl_NegMemorized.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCPosCompLat_1
        '
        Me.lbl_ADCPosCompLat_1.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompLat_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompLat_1.Location = New System.Drawing.Point(200, 286)
        Me.lbl_ADCPosCompLat_1.Name = "lbl_ADCPosCompLat_1"
        Me.lbl_ADCPosCompLat_1.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompLat_1.TabIndex = 627
        Me.lbl_ADCPosCompLat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCPosCompLat_2
        '
        Me.lbl_ADCPosCompLat_2.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompLat_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompLat_2.Location = New System.Drawing.Point(200, 306)
        Me.lbl_ADCPosCompLat_2.Name = "lbl_ADCPosCompLat_2"
        Me.lbl_ADCPosCompLat_2.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompLat_2.TabIndex = 627
        Me.lbl_ADCPosCompLat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCPosCompLat_3
        '
        Me.lbl_ADCPosCompLat_3.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompLat_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompLat_3.Location = New System.Drawing.Point(200, 326)
        Me.lbl_ADCPosCompLat_3.Name = "lbl_ADCPosCompLat_3"
        Me.lbl_ADCPosCompLat_3.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompLat_3.TabIndex = 627
        Me.lbl_ADCPosCompLat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCPosCompLat_4
        '
        Me.lbl_ADCPosCompLat_4.BackColor = System.Drawing.Color.White
        Me.lbl_ADCPosCompLat_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCPosCompLat_4.Location = New System.Drawing.Point(200, 346)
        Me.lbl_ADCPosCompLat_4.Name = "lbl_ADCPosCompLat_4"
        Me.lbl_ADCPosCompLat_4.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCPosCompLat_4.TabIndex = 627
        Me.lbl_ADCPosCompLat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCNegCompLat_1
        '
        Me.lbl_ADCNegCompLat_1.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompLat_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompLat_1.Location = New System.Drawing.Point(251, 286)
        Me.lbl_ADCNegCompLat_1.Name = "lbl_ADCNegCompLat_1"
        Me.lbl_ADCNegCompLat_1.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompLat_1.TabIndex = 627
        Me.lbl_ADCNegCompLat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCNegCompLat_2
        '
        Me.lbl_ADCNegCompLat_2.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompLat_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompLat_2.Location = New System.Drawing.Point(251, 306)
        Me.lbl_ADCNegCompLat_2.Name = "lbl_ADCNegCompLat_2"
        Me.lbl_ADCNegCompLat_2.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompLat_2.TabIndex = 627
        Me.lbl_ADCNegCompLat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCNegCompLat_3
        '
        Me.lbl_ADCNegCompLat_3.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompLat_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompLat_3.Location = New System.Drawing.Point(251, 326)
        Me.lbl_ADCNegCompLat_3.Name = "lbl_ADCNegCompLat_3"
        Me.lbl_ADCNegCompLat_3.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompLat_3.TabIndex = 627
        Me.lbl_ADCNegCompLat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADCNegCompLat_4
        '
        Me.lbl_ADCNegCompLat_4.BackColor = System.Drawing.Color.White
        Me.lbl_ADCNegCompLat_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCNegCompLat_4.Location = New System.Drawing.Point(251, 346)
        Me.lbl_ADCNegCompLat_4.Name = "lbl_ADCNegCompLat_4"
        Me.lbl_ADCNegCompLat_4.Size = New System.Drawing.Size(20, 20)
        Me.lbl_ADCNegCompLat_4.TabIndex = 627
        Me.lbl_ADCNegCompLat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Names
        '
        Me.lbl_Names.AutoSize = True
        Me.lbl_Names.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Names.Location = New System.Drawing.Point(374, 573)
        Me.lbl_Names.Name = "lbl_Names"
        Me.lbl_Names.Size = New System.Drawing.Size(45, 13)
        Me.lbl_Names.TabIndex = 627
        Me.lbl_Names.Text = "Names"
        Me.lbl_Names.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCOffsetsGainsThresholdsRect
        '
        Me.lbl_ADCOffsetsGainsThresholdsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCOffsetsGainsThresholdsRect.Location = New System.Drawing.Point(18, 132)
        Me.lbl_ADCOffsetsGainsThresholdsRect.Name = "lbl_ADCOffsetsGainsThresholdsRect"
        Me.lbl_ADCOffsetsGainsThresholdsRect.Size = New System.Drawing.Size(347, 112)
        Me.lbl_ADCOffsetsGainsThresholdsRect.TabIndex = 652
        '
        'lbl_ADCOffsetGainThresholds_Headline
        '
        Me.lbl_ADCOffsetGainThresholds_Headline.AutoSize = True
        Me.lbl_ADCOffsetGainThresholds_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCOffsetGainThresholds_Headline.Location = New System.Drawing.Point(21, 126)
        Me.lbl_ADCOffsetGainThresholds_Headline.Name = "lbl_ADCOffsetGainThresholds_Headline"
        Me.lbl_ADCOffsetGainThresholds_Headline.Size = New System.Drawing.Size(141, 13)
        Me.lbl_ADCOffsetGainThresholds_Headline.TabIndex = 627
        Me.lbl_ADCOffsetGainThresholds_Headline.Text = "Offset/Gain/Thresholds"
        Me.lbl_ADCOffsetGainThresholds_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_InterlocksRect
        '
        Me.lbl_InterlocksRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlocksRect.Location = New System.Drawing.Point(18, 254)
        Me.lbl_InterlocksRect.Name = "lbl_InterlocksRect"
        Me.lbl_InterlocksRect.Size = New System.Drawing.Size(347, 118)
        Me.lbl_InterlocksRect.TabIndex = 652
        '
        'lbl_InterlocksHeadline
        '
        Me.lbl_InterlocksHeadline.AutoSize = True
        Me.lbl_InterlocksHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlocksHeadline.Location = New System.Drawing.Point(21, 247)
        Me.lbl_InterlocksHeadline.Name = "lbl_InterlocksHeadline"
        Me.lbl_InterlocksHeadline.Size = New System.Drawing.Size(63, 13)
        Me.lbl_InterlocksHeadline.TabIndex = 627
        Me.lbl_InterlocksHeadline.Text = "Interlocks"
        Me.lbl_InterlocksHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCDescInterlocks_1
        '
        Me.lbl_ADCDescInterlocks_1.AutoSize = True
        Me.lbl_ADCDescInterlocks_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescInterlocks_1.Location = New System.Drawing.Point(21, 290)
        Me.lbl_ADCDescInterlocks_1.Name = "lbl_ADCDescInterlocks_1"
        Me.lbl_ADCDescInterlocks_1.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescInterlocks_1.TabIndex = 627
        Me.lbl_ADCDescInterlocks_1.Text = "ADC1"
        Me.lbl_ADCDescInterlocks_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCDescInterlocks_2
        '
        Me.lbl_ADCDescInterlocks_2.AutoSize = True
        Me.lbl_ADCDescInterlocks_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescInterlocks_2.Location = New System.Drawing.Point(21, 310)
        Me.lbl_ADCDescInterlocks_2.Name = "lbl_ADCDescInterlocks_2"
        Me.lbl_ADCDescInterlocks_2.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescInterlocks_2.TabIndex = 627
        Me.lbl_ADCDescInterlocks_2.Text = "ADC2"
        Me.lbl_ADCDescInterlocks_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCDescInterlocks_3
        '
        Me.lbl_ADCDescInterlocks_3.AutoSize = True
        Me.lbl_ADCDescInterlocks_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescInterlocks_3.Location = New System.Drawing.Point(21, 330)
        Me.lbl_ADCDescInterlocks_3.Name = "lbl_ADCDescInterlocks_3"
        Me.lbl_ADCDescInterlocks_3.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescInterlocks_3.TabIndex = 627
        Me.lbl_ADCDescInterlocks_3.Text = "ADC3"
        Me.lbl_ADCDescInterlocks_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCDescInterlocks_4
        '
        Me.lbl_ADCDescInterlocks_4.AutoSize = True
        Me.lbl_ADCDescInterlocks_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCDescInterlocks_4.Location = New System.Drawing.Point(21, 350)
        Me.lbl_ADCDescInterlocks_4.Name = "lbl_ADCDescInterlocks_4"
        Me.lbl_ADCDescInterlocks_4.Size = New System.Drawing.Size(39, 13)
        Me.lbl_ADCDescInterlocks_4.TabIndex = 627
        Me.lbl_ADCDescInterlocks_4.Text = "ADC4"
        Me.lbl_ADCDescInterlocks_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_PendingInterlocks
        '
        Me.lbl_PendingInterlocks.AutoSize = True
        Me.lbl_PendingInterlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PendingInterlocks.Location = New System.Drawing.Point(99, 258)
        Me.lbl_PendingInterlocks.Name = "lbl_PendingInterlocks"
        Me.lbl_PendingInterlocks.Size = New System.Drawing.Size(70, 13)
        Me.lbl_PendingInterlocks.TabIndex = 627
        Me.lbl_PendingInterlocks.Text = "--- Pending ---"
        Me.lbl_PendingInterlocks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_MemorizedInterlocks
        '
        Me.lbl_MemorizedInterlocks.AutoSize = True
        Me.lbl_MemorizedInterlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MemorizedInterlocks.Location = New System.Drawing.Point(198, 258)
        Me.lbl_MemorizedInterlocks.Name = "lbl_MemorizedInterlocks"
        Me.lbl_MemorizedInterlocks.Size = New System.Drawing.Size(76, 13)
        Me.lbl_MemorizedInterlocks.TabIndex = 627
        Me.lbl_MemorizedInterlocks.Text = "-- Memorized --"
        Me.lbl_MemorizedInterlocks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_16xAverage_ADC
        '
        Me.chk_16xAverage_ADC.AutoSize = True
        Me.chk_16xAverage_ADC.Location = New System.Drawing.Point(103, 393)
        Me.chk_16xAverage_ADC.Name = "chk_16xAverage_ADC"
        Me.chk_16xAverage_ADC.Size = New System.Drawing.Size(15, 14)
        Me.chk_16xAverage_ADC.TabIndex = 0
        Me.chk_16xAverage_ADC.UseVisualStyleBackColor = True
        '
        'lbl_16xAverage_ADCx
        '
        Me.lbl_16xAverage_ADCx.AutoSize = True
        Me.lbl_16xAverage_ADCx.Location = New System.Drawing.Point(21, 393)
        Me.lbl_16xAverage_ADCx.Name = "lbl_16xAverage_ADCx"
        Me.lbl_16xAverage_ADCx.Size = New System.Drawing.Size(67, 13)
        Me.lbl_16xAverage_ADCx.TabIndex = 653
        Me.lbl_16xAverage_ADCx.Text = "16x Average"
        '
        'lbl_Averaging_Rect
        '
        Me.lbl_Averaging_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Averaging_Rect.Location = New System.Drawing.Point(18, 382)
        Me.lbl_Averaging_Rect.Name = "lbl_Averaging_Rect"
        Me.lbl_Averaging_Rect.Size = New System.Drawing.Size(347, 33)
        Me.lbl_Averaging_Rect.TabIndex = 652
        '
        'lvl_AveragingHeadline
        '
        Me.lvl_AveragingHeadline.AutoSize = True
        Me.lvl_AveragingHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvl_AveragingHeadline.Location = New System.Drawing.Point(21, 375)
        Me.lvl_AveragingHeadline.Name = "lvl_AveragingHeadline"
        Me.lvl_AveragingHeadline.Size = New System.Drawing.Size(64, 13)
        Me.lvl_AveragingHeadline.TabIndex = 627
        Me.lvl_AveragingHeadline.Text = "Averaging"
        Me.lvl_AveragingHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Offset_Line
        '
        Me.lbl_Offset_Line.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Offset_Line.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Offset_Line.Location = New System.Drawing.Point(94, 159)
        Me.lbl_Offset_Line.Name = "lbl_Offset_Line"
        Me.lbl_Offset_Line.Size = New System.Drawing.Size(1, 79)
        Me.lbl_Offset_Line.TabIndex = 627
        Me.lbl_Offset_Line.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(166, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 79)
        Me.Label1.TabIndex = 655
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_UserGainCH3
        '
        Me.tbo_UserGainCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserGainCH3.Location = New System.Drawing.Point(194, 493)
        Me.tbo_UserGainCH3.Name = "tbo_UserGainCH3"
        Me.tbo_UserGainCH3.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserGainCH3.TabIndex = 6
        Me.tbo_UserGainCH3.Text = "1"
        Me.tbo_UserGainCH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_UserGainCH2
        '
        Me.tbo_UserGainCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserGainCH2.Location = New System.Drawing.Point(194, 473)
        Me.tbo_UserGainCH2.Name = "tbo_UserGainCH2"
        Me.tbo_UserGainCH2.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserGainCH2.TabIndex = 4
        Me.tbo_UserGainCH2.Text = "1"
        Me.tbo_UserGainCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_UserGainCH1
        '
        Me.tbo_UserGainCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserGainCH1.Location = New System.Drawing.Point(194, 453)
        Me.tbo_UserGainCH1.Name = "tbo_UserGainCH1"
        Me.tbo_UserGainCH1.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserGainCH1.TabIndex = 2
        Me.tbo_UserGainCH1.Text = "1"
        Me.tbo_UserGainCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_UserGainCH4
        '
        Me.tbo_UserGainCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserGainCH4.Location = New System.Drawing.Point(194, 513)
        Me.tbo_UserGainCH4.Name = "tbo_UserGainCH4"
        Me.tbo_UserGainCH4.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserGainCH4.TabIndex = 8
        Me.tbo_UserGainCH4.Text = "1"
        Me.tbo_UserGainCH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ScaledValueCH1
        '
        Me.lbl_ScaledValueCH1.BackColor = System.Drawing.Color.White
        Me.lbl_ScaledValueCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ScaledValueCH1.Location = New System.Drawing.Point(273, 453)
        Me.lbl_ScaledValueCH1.Name = "lbl_ScaledValueCH1"
        Me.lbl_ScaledValueCH1.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ScaledValueCH1.TabIndex = 627
        Me.lbl_ScaledValueCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ScaledValueCH2
        '
        Me.lbl_ScaledValueCH2.BackColor = System.Drawing.Color.White
        Me.lbl_ScaledValueCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ScaledValueCH2.Location = New System.Drawing.Point(273, 473)
        Me.lbl_ScaledValueCH2.Name = "lbl_ScaledValueCH2"
        Me.lbl_ScaledValueCH2.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ScaledValueCH2.TabIndex = 627
        Me.lbl_ScaledValueCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ScaledValueCH3
        '
        Me.lbl_ScaledValueCH3.BackColor = System.Drawing.Color.White
        Me.lbl_ScaledValueCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ScaledValueCH3.Location = New System.Drawing.Point(273, 493)
        Me.lbl_ScaledValueCH3.Name = "lbl_ScaledValueCH3"
        Me.lbl_ScaledValueCH3.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ScaledValueCH3.TabIndex = 627
        Me.lbl_ScaledValueCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ScaledValueCH4
        '
        Me.lbl_ScaledValueCH4.BackColor = System.Drawing.Color.White
        Me.lbl_ScaledValueCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ScaledValueCH4.Location = New System.Drawing.Point(273, 513)
        Me.lbl_ScaledValueCH4.Name = "lbl_ScaledValueCH4"
        Me.lbl_ScaledValueCH4.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ScaledValueCH4.TabIndex = 627
        Me.lbl_ScaledValueCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_EqualCH1
        '
        Me.lbl_EqualCH1.AutoSize = True
        Me.lbl_EqualCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EqualCH1.Location = New System.Drawing.Point(254, 460)
        Me.lbl_EqualCH1.Name = "lbl_EqualCH1"
        Me.lbl_EqualCH1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_EqualCH1.TabIndex = 627
        Me.lbl_EqualCH1.Text = "="
        Me.lbl_EqualCH1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_EqualCH2
        '
        Me.lbl_EqualCH2.AutoSize = True
        Me.lbl_EqualCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EqualCH2.Location = New System.Drawing.Point(254, 477)
        Me.lbl_EqualCH2.Name = "lbl_EqualCH2"
        Me.lbl_EqualCH2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_EqualCH2.TabIndex = 627
        Me.lbl_EqualCH2.Text = "="
        Me.lbl_EqualCH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_EqualCH3
        '
        Me.lbl_EqualCH3.AutoSize = True
        Me.lbl_EqualCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EqualCH3.Location = New System.Drawing.Point(254, 497)
        Me.lbl_EqualCH3.Name = "lbl_EqualCH3"
        Me.lbl_EqualCH3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_EqualCH3.TabIndex = 627
        Me.lbl_EqualCH3.Text = "="
        Me.lbl_EqualCH3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_EqualCH4
        '
        Me.lbl_EqualCH4.AutoSize = True
        Me.lbl_EqualCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EqualCH4.Location = New System.Drawing.Point(254, 517)
        Me.lbl_EqualCH4.Name = "lbl_EqualCH4"
        Me.lbl_EqualCH4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_EqualCH4.TabIndex = 627
        Me.lbl_EqualCH4.Text = "="
        Me.lbl_EqualCH4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_UserOffsetAndGainCompansationRect
        '
        Me.lbl_UserOffsetAndGainCompansationRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_UserOffsetAndGainCompansationRect.Location = New System.Drawing.Point(18, 427)
        Me.lbl_UserOffsetAndGainCompansationRect.Name = "lbl_UserOffsetAndGainCompansationRect"
        Me.lbl_UserOffsetAndGainCompansationRect.Size = New System.Drawing.Size(347, 164)
        Me.lbl_UserOffsetAndGainCompansationRect.TabIndex = 652
        '
        'lbl_UserOffsetAndGainCompansationHeadline
        '
        Me.lbl_UserOffsetAndGainCompansationHeadline.AutoSize = True
        Me.lbl_UserOffsetAndGainCompansationHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserOffsetAndGainCompansationHeadline.Location = New System.Drawing.Point(21, 420)
        Me.lbl_UserOffsetAndGainCompansationHeadline.Name = "lbl_UserOffsetAndGainCompansationHeadline"
        Me.lbl_UserOffsetAndGainCompansationHeadline.Size = New System.Drawing.Size(209, 13)
        Me.lbl_UserOffsetAndGainCompansationHeadline.TabIndex = 627
        Me.lbl_UserOffsetAndGainCompansationHeadline.Text = "User Offset and Gain Compansation"
        Me.lbl_UserOffsetAndGainCompansationHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_WriteUserOffsetUserGainIntoModuleEEPROM
        '
        Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM.Location = New System.Drawing.Point(194, 536)
        Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM.Name = "btn_WriteUserOffsetUserGainIntoModuleEEPROM"
        Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM.Size = New System.Drawing.Size(166, 23)
        Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM.TabIndex = 10
        Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM.Text = "Write into EEPROM"
        Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM.UseVisualStyleBackColor = True
        '
        'tbo_UserOffsetCH4
        '
        Me.tbo_UserOffsetCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserOffsetCH4.Location = New System.Drawing.Point(109, 513)
        Me.tbo_UserOffsetCH4.Name = "tbo_UserOffsetCH4"
        Me.tbo_UserOffsetCH4.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserOffsetCH4.TabIndex = 7
        Me.tbo_UserOffsetCH4.Text = "0"
        Me.tbo_UserOffsetCH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_UserOffsetCH3
        '
        Me.tbo_UserOffsetCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserOffsetCH3.Location = New System.Drawing.Point(109, 493)
        Me.tbo_UserOffsetCH3.Name = "tbo_UserOffsetCH3"
        Me.tbo_UserOffsetCH3.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserOffsetCH3.TabIndex = 5
        Me.tbo_UserOffsetCH3.Text = "0"
        Me.tbo_UserOffsetCH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_UserOffsetCH2
        '
        Me.tbo_UserOffsetCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserOffsetCH2.Location = New System.Drawing.Point(109, 473)
        Me.tbo_UserOffsetCH2.Name = "tbo_UserOffsetCH2"
        Me.tbo_UserOffsetCH2.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserOffsetCH2.TabIndex = 3
        Me.tbo_UserOffsetCH2.Text = "0"
        Me.tbo_UserOffsetCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_UserOffsetCH1
        '
        Me.tbo_UserOffsetCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UserOffsetCH1.Location = New System.Drawing.Point(109, 453)
        Me.tbo_UserOffsetCH1.Name = "tbo_UserOffsetCH1"
        Me.tbo_UserOffsetCH1.Size = New System.Drawing.Size(55, 20)
        Me.tbo_UserOffsetCH1.TabIndex = 1
        Me.tbo_UserOffsetCH1.Text = "0"
        Me.tbo_UserOffsetCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_UserOffset
        '
        Me.lbl_UserOffset.AutoSize = True
        Me.lbl_UserOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserOffset.Location = New System.Drawing.Point(107, 438)
        Me.lbl_UserOffset.Name = "lbl_UserOffset"
        Me.lbl_UserOffset.Size = New System.Drawing.Size(59, 13)
        Me.lbl_UserOffset.TabIndex = 665
        Me.lbl_UserOffset.Text = "--- Offset ---"
        Me.lbl_UserOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_UserGain
        '
        Me.lbl_UserGain.AutoSize = True
        Me.lbl_UserGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserGain.Location = New System.Drawing.Point(192, 438)
        Me.lbl_UserGain.Name = "lbl_UserGain"
        Me.lbl_UserGain.Size = New System.Drawing.Size(59, 13)
        Me.lbl_UserGain.TabIndex = 661
        Me.lbl_UserGain.Text = "---- Gain ----"
        Me.lbl_UserGain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCCH4
        '
        Me.lbl_ADCCH4.AutoSize = True
        Me.lbl_ADCCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCH4.Location = New System.Drawing.Point(21, 516)
        Me.lbl_ADCCH4.Name = "lbl_ADCCH4"
        Me.lbl_ADCCH4.Size = New System.Drawing.Size(169, 13)
        Me.lbl_ADCCH4.TabIndex = 660
        Me.lbl_ADCCH4.Text = "(Corr. Val. 04   +                      V)  *"
        Me.lbl_ADCCH4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCCH3
        '
        Me.lbl_ADCCH3.AutoSize = True
        Me.lbl_ADCCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCH3.Location = New System.Drawing.Point(21, 496)
        Me.lbl_ADCCH3.Name = "lbl_ADCCH3"
        Me.lbl_ADCCH3.Size = New System.Drawing.Size(169, 13)
        Me.lbl_ADCCH3.TabIndex = 663
        Me.lbl_ADCCH3.Text = "(Corr. Val. 03   +                      V)  *"
        Me.lbl_ADCCH3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCCH2
        '
        Me.lbl_ADCCH2.AutoSize = True
        Me.lbl_ADCCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCH2.Location = New System.Drawing.Point(21, 476)
        Me.lbl_ADCCH2.Name = "lbl_ADCCH2"
        Me.lbl_ADCCH2.Size = New System.Drawing.Size(169, 13)
        Me.lbl_ADCCH2.TabIndex = 662
        Me.lbl_ADCCH2.Text = "(Corr. Val. 02   +                      V)  *"
        Me.lbl_ADCCH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCCH1
        '
        Me.lbl_ADCCH1.AutoSize = True
        Me.lbl_ADCCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCH1.Location = New System.Drawing.Point(20, 457)
        Me.lbl_ADCCH1.Name = "lbl_ADCCH1"
        Me.lbl_ADCCH1.Size = New System.Drawing.Size(169, 13)
        Me.lbl_ADCCH1.TabIndex = 664
        Me.lbl_ADCCH1.Text = "(Corr. Val. 01   +                      V)  *"
        Me.lbl_ADCCH1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ScaledValues
        '
        Me.lbl_ScaledValues.AutoSize = True
        Me.lbl_ScaledValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScaledValues.Location = New System.Drawing.Point(272, 438)
        Me.lbl_ScaledValues.Name = "lbl_ScaledValues"
        Me.lbl_ScaledValues.Size = New System.Drawing.Size(76, 13)
        Me.lbl_ScaledValues.TabIndex = 661
        Me.lbl_ScaledValues.Text = "----- Scaled -----"
        Me.lbl_ScaledValues.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_ReadUserOffsetUserGainFromModuleEEPROM
        '
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM.Location = New System.Drawing.Point(24, 536)
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM.Name = "btn_ReadUserOffsetUserGainFromModuleEEPROM"
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM.Size = New System.Drawing.Size(152, 23)
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM.TabIndex = 9
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM.Text = "Read from EEPROM"
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM.UseVisualStyleBackColor = True
        Me.btn_ReadUserOffsetUserGainFromModuleEEPROM.Visible = False
        '
        'lbl_OffsetV
        '
        Me.lbl_OffsetV.AutoSize = True
        Me.lbl_OffsetV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OffsetV.Location = New System.Drawing.Point(123, 192)
        Me.lbl_OffsetV.Name = "lbl_OffsetV"
        Me.lbl_OffsetV.Size = New System.Drawing.Size(14, 13)
        Me.lbl_OffsetV.TabIndex = 627
        Me.lbl_OffsetV.Text = "V"
        Me.lbl_OffsetV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCNegTrshV_CH1
        '
        Me.lbl_ADCNegTrshV_CH1.AutoSize = True
        Me.lbl_ADCNegTrshV_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrshV_CH1.Location = New System.Drawing.Point(273, 162)
        Me.lbl_ADCNegTrshV_CH1.Name = "lbl_ADCNegTrshV_CH1"
        Me.lbl_ADCNegTrshV_CH1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCNegTrshV_CH1.TabIndex = 627
        Me.lbl_ADCNegTrshV_CH1.Text = "V"
        Me.lbl_ADCNegTrshV_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCNegTrshV_CH3
        '
        Me.lbl_ADCNegTrshV_CH3.AutoSize = True
        Me.lbl_ADCNegTrshV_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrshV_CH3.Location = New System.Drawing.Point(273, 202)
        Me.lbl_ADCNegTrshV_CH3.Name = "lbl_ADCNegTrshV_CH3"
        Me.lbl_ADCNegTrshV_CH3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCNegTrshV_CH3.TabIndex = 627
        Me.lbl_ADCNegTrshV_CH3.Text = "V"
        Me.lbl_ADCNegTrshV_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCNegTrshV_CH4
        '
        Me.lbl_ADCNegTrshV_CH4.AutoSize = True
        Me.lbl_ADCNegTrshV_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrshV_CH4.Location = New System.Drawing.Point(273, 222)
        Me.lbl_ADCNegTrshV_CH4.Name = "lbl_ADCNegTrshV_CH4"
        Me.lbl_ADCNegTrshV_CH4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCNegTrshV_CH4.TabIndex = 627
        Me.lbl_ADCNegTrshV_CH4.Text = "V"
        Me.lbl_ADCNegTrshV_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCNegTrshV_CH2
        '
        Me.lbl_ADCNegTrshV_CH2.AutoSize = True
        Me.lbl_ADCNegTrshV_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCNegTrshV_CH2.Location = New System.Drawing.Point(273, 182)
        Me.lbl_ADCNegTrshV_CH2.Name = "lbl_ADCNegTrshV_CH2"
        Me.lbl_ADCNegTrshV_CH2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCNegTrshV_CH2.TabIndex = 627
        Me.lbl_ADCNegTrshV_CH2.Text = "V"
        Me.lbl_ADCNegTrshV_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCPosTrshV_CH1
        '
        Me.lbl_ADCPosTrshV_CH1.AutoSize = True
        Me.lbl_ADCPosTrshV_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrshV_CH1.Location = New System.Drawing.Point(348, 162)
        Me.lbl_ADCPosTrshV_CH1.Name = "lbl_ADCPosTrshV_CH1"
        Me.lbl_ADCPosTrshV_CH1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCPosTrshV_CH1.TabIndex = 627
        Me.lbl_ADCPosTrshV_CH1.Text = "V"
        Me.lbl_ADCPosTrshV_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCPosTrshV_CH3
        '
        Me.lbl_ADCPosTrshV_CH3.AutoSize = True
        Me.lbl_ADCPosTrshV_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrshV_CH3.Location = New System.Drawing.Point(348, 202)
        Me.lbl_ADCPosTrshV_CH3.Name = "lbl_ADCPosTrshV_CH3"
        Me.lbl_ADCPosTrshV_CH3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCPosTrshV_CH3.TabIndex = 627
        Me.lbl_ADCPosTrshV_CH3.Text = "V"
        Me.lbl_ADCPosTrshV_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCPosTrshV_CH4
        '
        Me.lbl_ADCPosTrshV_CH4.AutoSize = True
        Me.lbl_ADCPosTrshV_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrshV_CH4.Location = New System.Drawing.Point(348, 222)
        Me.lbl_ADCPosTrshV_CH4.Name = "lbl_ADCPosTrshV_CH4"
        Me.lbl_ADCPosTrshV_CH4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCPosTrshV_CH4.TabIndex = 627
        Me.lbl_ADCPosTrshV_CH4.Text = "V"
        Me.lbl_ADCPosTrshV_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCPosTrshV_CH2
        '
        Me.lbl_ADCPosTrshV_CH2.AutoSize = True
        Me.lbl_ADCPosTrshV_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCPosTrshV_CH2.Location = New System.Drawing.Point(348, 182)
        Me.lbl_ADCPosTrshV_CH2.Name = "lbl_ADCPosTrshV_CH2"
        Me.lbl_ADCPosTrshV_CH2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ADCPosTrshV_CH2.TabIndex = 627
        Me.lbl_ADCPosTrshV_CH2.Text = "V"
        Me.lbl_ADCPosTrshV_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ScaledValueVCH1
        '
        Me.lbl_ScaledValueVCH1.AutoSize = True
        Me.lbl_ScaledValueVCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScaledValueVCH1.Location = New System.Drawing.Point(346, 457)
        Me.lbl_ScaledValueVCH1.Name = "lbl_ScaledValueVCH1"
        Me.lbl_ScaledValueVCH1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScaledValueVCH1.TabIndex = 627
        Me.lbl_ScaledValueVCH1.Text = "V"
        Me.lbl_ScaledValueVCH1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ScaledValueVCH2
        '
        Me.lbl_ScaledValueVCH2.AutoSize = True
        Me.lbl_ScaledValueVCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScaledValueVCH2.Location = New System.Drawing.Point(346, 476)
        Me.lbl_ScaledValueVCH2.Name = "lbl_ScaledValueVCH2"
        Me.lbl_ScaledValueVCH2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScaledValueVCH2.TabIndex = 627
        Me.lbl_ScaledValueVCH2.Text = "V"
        Me.lbl_ScaledValueVCH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ScaledValueVCH3
        '
        Me.lbl_ScaledValueVCH3.AutoSize = True
        Me.lbl_ScaledValueVCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScaledValueVCH3.Location = New System.Drawing.Point(346, 496)
        Me.lbl_ScaledValueVCH3.Name = "lbl_ScaledValueVCH3"
        Me.lbl_ScaledValueVCH3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScaledValueVCH3.TabIndex = 627
        Me.lbl_ScaledValueVCH3.Text = "V"
        Me.lbl_ScaledValueVCH3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ScaledValueVCH4
        '
        Me.lbl_ScaledValueVCH4.AutoSize = True
        Me.lbl_ScaledValueVCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScaledValueVCH4.Location = New System.Drawing.Point(346, 516)
        Me.lbl_ScaledValueVCH4.Name = "lbl_ScaledValueVCH4"
        Me.lbl_ScaledValueVCH4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScaledValueVCH4.TabIndex = 627
        Me.lbl_ScaledValueVCH4.Text = "V"
        Me.lbl_ScaledValueVCH4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ADCCHHeadline
        '
        Me.lbl_ADCCHHeadline.AutoSize = True
        Me.lbl_ADCCHHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCHHeadline.Location = New System.Drawing.Point(21, 438)
        Me.lbl_ADCCHHeadline.Name = "lbl_ADCCHHeadline"
        Me.lbl_ADCCHHeadline.Size = New System.Drawing.Size(75, 13)
        Me.lbl_ADCCHHeadline.TabIndex = 665
        Me.lbl_ADCCHHeadline.Text = "Corr. ADC Val."
        Me.lbl_ADCCHHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_InputsGainOffsetCorrValuesDesc
        '
        Me.lbl_InputsGainOffsetCorrValuesDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InputsGainOffsetCorrValuesDesc.Location = New System.Drawing.Point(450, 537)
        Me.lbl_InputsGainOffsetCorrValuesDesc.Name = "lbl_InputsGainOffsetCorrValuesDesc"
        Me.lbl_InputsGainOffsetCorrValuesDesc.Size = New System.Drawing.Size(526, 28)
        Me.lbl_InputsGainOffsetCorrValuesDesc.TabIndex = 627
        Me.lbl_InputsGainOffsetCorrValuesDesc.Text = "The upper values are corrected with the offset and gain measured during calibratio" & _
    "n. (Corrected ADC Values)"
        Me.lbl_InputsGainOffsetCorrValuesDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MyOwnProgressBar
        '
        Me.MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MyOwnProgressBar.Location = New System.Drawing.Point(24, 563)
        Me.MyOwnProgressBar.Name = "MyOwnProgressBar"
        Me.MyOwnProgressBar.Size = New System.Drawing.Size(336, 23)
        Me.MyOwnProgressBar.TabIndex = 670
        Me.MyOwnProgressBar.Text = "MyOwnProgressBar"
        '
        'uc_SPI_ADC_Module_03_00
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_ADCActInCH4)
        Me.Controls.Add(Me.lbl_ADCActInCH3)
        Me.Controls.Add(Me.lbl_ADCActInCH2)
        Me.Controls.Add(Me.lbl_ADCActInCH1)
        Me.Controls.Add(Me.lbl_ADCInputsDesc)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.tbo_UserOffsetCH4)
        Me.Controls.Add(Me.tbo_UserOffsetCH3)
        Me.Controls.Add(Me.tbo_UserOffsetCH2)
        Me.Controls.Add(Me.tbo_UserOffsetCH1)
        Me.Controls.Add(Me.lbl_ADCCHHeadline)
        Me.Controls.Add(Me.lbl_UserOffset)
        Me.Controls.Add(Me.lbl_ScaledValues)
        Me.Controls.Add(Me.lbl_UserGain)
        Me.Controls.Add(Me.lbl_ADCCH4)
        Me.Controls.Add(Me.lbl_ADCCH3)
        Me.Controls.Add(Me.lbl_ADCCH2)
        Me.Controls.Add(Me.lbl_ADCCH1)
        Me.Controls.Add(Me.btn_ReadUserOffsetUserGainFromModuleEEPROM)
        Me.Controls.Add(Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM)
        Me.Controls.Add(Me.tbo_UserGainCH4)
        Me.Controls.Add(Me.tbo_UserGainCH3)
        Me.Controls.Add(Me.tbo_UserGainCH2)
        Me.Controls.Add(Me.tbo_UserGainCH1)
        Me.Controls.Add(Me.lbl_ADCsGain)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chk_16xAverage_ADC)
        Me.Controls.Add(Me.lbl_16xAverage_ADCx)
        Me.Controls.Add(Me.tbo_ADCSignalNameCH4)
        Me.Controls.Add(Me.tbo_ADCSignalNameCH3)
        Me.Controls.Add(Me.tbo_ADCSignalNameCH2)
        Me.Controls.Add(Me.tbo_ADCSignalNameCH1)
        Me.Controls.Add(Me.lbl_ScaledValueCH4)
        Me.Controls.Add(Me.lbl_ScaledValueCH3)
        Me.Controls.Add(Me.lbl_ScaledValueCH2)
        Me.Controls.Add(Me.lbl_ADCPosCompPend_4)
        Me.Controls.Add(Me.lbl_ADCPosCompPend_3)
        Me.Controls.Add(Me.lbl_ADCPosCompPend_2)
        Me.Controls.Add(Me.lbl_ADCNegCompPend_4)
        Me.Controls.Add(Me.lbl_ADCNegCompPend_3)
        Me.Controls.Add(Me.lbl_ADCNegCompPend_2)
        Me.Controls.Add(Me.lbl_ADCPosCompLat_4)
        Me.Controls.Add(Me.lbl_ADCPosCompLat_3)
        Me.Controls.Add(Me.lbl_ADCPosCompLat_2)
        Me.Controls.Add(Me.lbl_ADCPosCompLat_1)
        Me.Controls.Add(Me.lbl_ADCNegCompLat_4)
        Me.Controls.Add(Me.lbl_ADCNegCompLat_3)
        Me.Controls.Add(Me.lbl_ADCNegCompLat_2)
        Me.Controls.Add(Me.lbl_ADCNegCompLat_1)
        Me.Controls.Add(Me.lbl_ADCNegCompPend_1)
        Me.Controls.Add(Me.lbl_ADCPosCompPend_1)
        Me.Controls.Add(Me.lbl_ScaledValueCH1)
        Me.Controls.Add(Me.lbl_ADCPosTrsh_CH4)
        Me.Controls.Add(Me.lbl_ADCNegTrsh_CH4)
        Me.Controls.Add(Me.lbl_ADCPosTrsh_CH3)
        Me.Controls.Add(Me.lbl_ADCNegTrsh_CH3)
        Me.Controls.Add(Me.lbl_ADCPosTrsh_CH2)
        Me.Controls.Add(Me.lbl_ADCNegTrsh_CH2)
        Me.Controls.Add(Me.lbl_ADCPosTrsh_CH1)
        Me.Controls.Add(Me.lbl_ADCNegTrsh_CH1)
        Me.Controls.Add(Me.lbl_ADCsOffset)
        Me.Controls.Add(Me.chk_LiveView)
        Me.Controls.Add(Me.lbl_ADCActInDescCH4)
        Me.Controls.Add(Me.lbl_ADCActInDescCH3)
        Me.Controls.Add(Me.lbl_ADCActInDescCH2)
        Me.Controls.Add(Me.lbl_Offset_Line)
        Me.Controls.Add(Me.lbl_ADCActInDescCH1)
        Me.Controls.Add(Me.lbl_ADC1to4PosThresDesc)
        Me.Controls.Add(Me.lbl_ADC1to4GainDesc)
        Me.Controls.Add(Me.lbl_ADCDescOGT_4)
        Me.Controls.Add(Me.lbl_ADCDescOGT_3)
        Me.Controls.Add(Me.lbl_ADCDescOGT_2)
        Me.Controls.Add(Me.lbl_ADCNegTrshV_CH2)
        Me.Controls.Add(Me.lbl_ADCNegTrshV_CH4)
        Me.Controls.Add(Me.lbl_ADCNegTrshV_CH3)
        Me.Controls.Add(Me.lbl_ADCPosTrshV_CH2)
        Me.Controls.Add(Me.lbl_ScaledValueVCH4)
        Me.Controls.Add(Me.lbl_ScaledValueVCH3)
        Me.Controls.Add(Me.lbl_ScaledValueVCH2)
        Me.Controls.Add(Me.lbl_ScaledValueVCH1)
        Me.Controls.Add(Me.lbl_ADCPosTrshV_CH4)
        Me.Controls.Add(Me.lbl_ADCPosTrshV_CH3)
        Me.Controls.Add(Me.lbl_ADCPosTrshV_CH1)
        Me.Controls.Add(Me.lbl_ADCNegTrshV_CH1)
        Me.Controls.Add(Me.lbl_ADC1to4NegThresDesc)
        Me.Controls.Add(Me.lbl_ADCDescInterlocks_4)
        Me.Controls.Add(Me.lbl_ADCDescInterlocks_3)
        Me.Controls.Add(Me.lbl_ADCDescInterlocks_2)
        Me.Controls.Add(Me.lbl_ADCDescInterlocks_1)
        Me.Controls.Add(Me.lbl_ADCDescOGT_1)
        Me.Controls.Add(Me.lbl_UserOffsetAndGainCompansationHeadline)
        Me.Controls.Add(Me.lvl_AveragingHeadline)
        Me.Controls.Add(Me.lbl_InterlocksHeadline)
        Me.Controls.Add(Me.lbl_ADCOffsetGainThresholds_Headline)
        Me.Controls.Add(Me.lbl_OffsetV)
        Me.Controls.Add(Me.lbl_ADC1to4OffsetDesc)
        Me.Controls.Add(Me.lbl_NegPend)
        Me.Controls.Add(Me.lbl_NegMemorized)
        Me.Controls.Add(Me.lbl_PosMemorized)
        Me.Controls.Add(Me.lbl_Names)
        Me.Controls.Add(Me.lbl_MemorizedInterlocks)
        Me.Controls.Add(Me.lbl_PendingInterlocks)
        Me.Controls.Add(Me.lbl_PosPend)
        Me.Controls.Add(Me.lbl_EqualCH4)
        Me.Controls.Add(Me.lbl_EqualCH3)
        Me.Controls.Add(Me.lbl_EqualCH2)
        Me.Controls.Add(Me.lbl_EqualCH1)
        Me.Controls.Add(Me.lbl_InputsActualValuesDesc)
        Me.Controls.Add(Me.pb_ModuleImage)
        Me.Controls.Add(Me.lbl_SPIModuleSerialNumber)
        Me.Controls.Add(Me.lbl_SPIModuleVersion)
        Me.Controls.Add(Me.lbl_SPIModuleID)
        Me.Controls.Add(Me.lbl_SPIModuleSerialNumber_HeadLine)
        Me.Controls.Add(Me.lbl_SPIModuleVersion_HeadLine)
        Me.Controls.Add(Me.lbl_SPIModuleID_HeadLine)
        Me.Controls.Add(Me.lbl_UserOffsetAndGainCompansationRect)
        Me.Controls.Add(Me.lbl_Averaging_Rect)
        Me.Controls.Add(Me.lbl_InterlocksRect)
        Me.Controls.Add(Me.lbl_ADCOffsetsGainsThresholdsRect)
        Me.Controls.Add(Me.lbl_InputsGainOffsetCorrValuesDesc)
        Me.Name = "uc_SPI_ADC_Module_03_00"
        Me.Size = New System.Drawing.Size(993, 600)
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
