Namespace Power_Config_Advanced
Partial Class uc_SPI_IO_Extension_Module_00_00
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_SPI_IO_Extension_Module_00_00))
        Me.btn_DeselectRelease = New System.Windows.Forms.Button()
        Me.lbl_SetOutputsDescription = New System.Windows.Forms.Label()
        Me.chk_Out01 = New System.Windows.Forms.CheckBox()
        Me.chk_Out02 = New System.Windows.Forms.CheckBox()
        Me.chk_Out03 = New System.Windows.Forms.CheckBox()
        Me.chk_Out04 = New System.Windows.Forms.CheckBox()
        Me.chk_Out05 = New System.Windows.Forms.CheckBox()
        Me.chk_Out06 = New System.Windows.Forms.CheckBox()
        Me.chk_Out07 = New System.Windows.Forms.CheckBox()
        Me.chk_Out08 = New System.Windows.Forms.CheckBox()
        Me.chk_Out09 = New System.Windows.Forms.CheckBox()
        Me.cbo_Functionality = New System.Windows.Forms.ComboBox()
        Me.chk_Out10 = New System.Windows.Forms.CheckBox()
        Me.lbl_Functionality = New System.Windows.Forms.Label()
        Me.lbl_SetOut01 = New System.Windows.Forms.Label()
        Me.lbl_SetOut02 = New System.Windows.Forms.Label()
        Me.lbl_SetOut03 = New System.Windows.Forms.Label()
        Me.lbl_SetOut04 = New System.Windows.Forms.Label()
        Me.lbl_SetOut05 = New System.Windows.Forms.Label()
        Me.lbl_SetOut06 = New System.Windows.Forms.Label()
        Me.lbl_SetOut07 = New System.Windows.Forms.Label()
        Me.lbl_SetOut08 = New System.Windows.Forms.Label()
        Me.lbl_SetOut09 = New System.Windows.Forms.Label()
        Me.lbl_SetOut10 = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleID = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleID_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleSerialNumber_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleSerialNumber = New System.Windows.Forms.Label()
        Me.pb_ModuleImage = New System.Windows.Forms.PictureBox()
        Me.lbl_ActOut01 = New System.Windows.Forms.Label()
        Me.lbl_ActOut02 = New System.Windows.Forms.Label()
        Me.lbl_ActOut03 = New System.Windows.Forms.Label()
        Me.lbl_ActOut04 = New System.Windows.Forms.Label()
        Me.lbl_ActOut05 = New System.Windows.Forms.Label()
        Me.lbl_ActOut06 = New System.Windows.Forms.Label()
        Me.lbl_ActOut07 = New System.Windows.Forms.Label()
        Me.lbl_ActOut08 = New System.Windows.Forms.Label()
        Me.lbl_ActOut09 = New System.Windows.Forms.Label()
        Me.lbl_ActOut10 = New System.Windows.Forms.Label()
        Me.lbl_OutputsDescriptionSet = New System.Windows.Forms.Label()
        Me.lbl_OutputsDescriptionActual = New System.Windows.Forms.Label()
        Me.lbl_OutputsDescription3 = New System.Windows.Forms.Label()
        Me.lbl_InputsDescription1 = New System.Windows.Forms.Label()
        Me.chk_Output10UsedAsPSS = New System.Windows.Forms.CheckBox()
        Me.lbl_ActIn10 = New System.Windows.Forms.Label()
        Me.lbl_ActIn09 = New System.Windows.Forms.Label()
        Me.lbl_ActIn08 = New System.Windows.Forms.Label()
        Me.lbl_ActIn07 = New System.Windows.Forms.Label()
        Me.lbl_ActIn06 = New System.Windows.Forms.Label()
        Me.lbl_ActIn05 = New System.Windows.Forms.Label()
        Me.lbl_ActIn04 = New System.Windows.Forms.Label()
        Me.lbl_ActIn03 = New System.Windows.Forms.Label()
        Me.lbl_ActIn02 = New System.Windows.Forms.Label()
        Me.lbl_ActIn01 = New System.Windows.Forms.Label()
        Me.lbl_InputsDescriptionActual = New System.Windows.Forms.Label()
        Me.cbo_TimeGapBetweenTwoCommands = New System.Windows.Forms.ComboBox()
        Me.lbl_TimeGapBetweenTwoCommands = New System.Windows.Forms.Label()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.chk_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_SPIModuleVersion_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleVersion = New System.Windows.Forms.Label()
        Me.tbo_Out01 = New System.Windows.Forms.TextBox()
        Me.tbo_Out02 = New System.Windows.Forms.TextBox()
        Me.tbo_Out03 = New System.Windows.Forms.TextBox()
        Me.tbo_Out04 = New System.Windows.Forms.TextBox()
        Me.tbo_Out05 = New System.Windows.Forms.TextBox()
        Me.tbo_Out06 = New System.Windows.Forms.TextBox()
        Me.tbo_Out07 = New System.Windows.Forms.TextBox()
        Me.tbo_Out08 = New System.Windows.Forms.TextBox()
        Me.tbo_Out09 = New System.Windows.Forms.TextBox()
        Me.tbo_Out10 = New System.Windows.Forms.TextBox()
        Me.lbl_tbos = New System.Windows.Forms.Label()
        Me.lbl_Out01 = New System.Windows.Forms.Label()
        Me.lbl_Out02 = New System.Windows.Forms.Label()
        Me.lbl_Out03 = New System.Windows.Forms.Label()
        Me.lbl_Out04 = New System.Windows.Forms.Label()
        Me.lbl_Out05 = New System.Windows.Forms.Label()
        Me.lbl_Out06 = New System.Windows.Forms.Label()
        Me.lbl_Out07 = New System.Windows.Forms.Label()
        Me.lbl_Out08 = New System.Windows.Forms.Label()
        Me.lbl_Out09 = New System.Windows.Forms.Label()
        Me.lbl_Out10 = New System.Windows.Forms.Label()
        Me.lbl_In01 = New System.Windows.Forms.Label()
        Me.lbl_In02 = New System.Windows.Forms.Label()
        Me.lbl_In03 = New System.Windows.Forms.Label()
        Me.lbl_In04 = New System.Windows.Forms.Label()
        Me.lbl_In05 = New System.Windows.Forms.Label()
        Me.lbl_In06 = New System.Windows.Forms.Label()
        Me.lbl_In07 = New System.Windows.Forms.Label()
        Me.lbl_In08 = New System.Windows.Forms.Label()
        Me.lbl_In09 = New System.Windows.Forms.Label()
        Me.lbl_In010 = New System.Windows.Forms.Label()
        Me.tbo_DeselectRelease = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_EnableInputAsFlowMeterPWM1 = New System.Windows.Forms.CheckBox()
        Me.chk_EnableInputAsFlowMeterPWM2 = New System.Windows.Forms.CheckBox()
        Me.lbl_EnableInputaAsFlowMeterPWM_Desc = New System.Windows.Forms.Label()
        Me.lbl_WaterMeasurementControl_Desc1 = New System.Windows.Forms.Label()
        Me.lbl_WaterMeasurementControl_Desc2 = New System.Windows.Forms.Label()
        Me.lbl_EnableInputaAsFlowMeterPWM_Line1 = New System.Windows.Forms.Label()
        Me.lbl_EnableInputaAsFlowMeterPWM_Line2 = New System.Windows.Forms.Label()
        Me.btn_WriteWaterflowConfiguration = New System.Windows.Forms.Button()
        Me.WaterMeasurementControl01 = New ACU_Controls.WaterMeasurementControl_7_0()
        Me.WaterMeasurementControl02 = New ACU_Controls.WaterMeasurementControl_7_0()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_DeselectRelease
        '
        Me.btn_DeselectRelease.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_DeselectRelease.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_DeselectRelease.Location = New System.Drawing.Point(18, 478)
        Me.btn_DeselectRelease.Name = "btn_DeselectRelease"
        Me.btn_DeselectRelease.Size = New System.Drawing.Size(170, 38)
        Me.btn_DeselectRelease.TabIndex = 17
        Me.btn_DeselectRelease.Text = "Deselect/Release"
        Me.btn_DeselectRelease.UseVisualStyleBackColor = False
        '
        'lbl_SetOutputsDescription
        '
        Me.lbl_SetOutputsDescription.AutoSize = True
        Me.lbl_SetOutputsDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetOutputsDescription.Location = New System.Drawing.Point(16, 152)
        Me.lbl_SetOutputsDescription.Name = "lbl_SetOutputsDescription"
        Me.lbl_SetOutputsDescription.Size = New System.Drawing.Size(82, 13)
        Me.lbl_SetOutputsDescription.TabIndex = 622
        Me.lbl_SetOutputsDescription.Text = "Set Output(s)"
        '
        'chk_Out01
        '
        Me.chk_Out01.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out01.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out01.Location = New System.Drawing.Point(18, 168)
        Me.chk_Out01.Name = "chk_Out01"
        Me.chk_Out01.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out01.TabIndex = 7
        Me.chk_Out01.Text = "Output 01"
        Me.chk_Out01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out01.UseVisualStyleBackColor = False
        '
        'chk_Out02
        '
        Me.chk_Out02.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out02.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out02.Location = New System.Drawing.Point(18, 199)
        Me.chk_Out02.Name = "chk_Out02"
        Me.chk_Out02.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out02.TabIndex = 8
        Me.chk_Out02.Text = "Output 02"
        Me.chk_Out02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out02.UseVisualStyleBackColor = False
        '
        'chk_Out03
        '
        Me.chk_Out03.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out03.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out03.Location = New System.Drawing.Point(18, 230)
        Me.chk_Out03.Name = "chk_Out03"
        Me.chk_Out03.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out03.TabIndex = 9
        Me.chk_Out03.Text = "Output 03"
        Me.chk_Out03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out03.UseVisualStyleBackColor = False
        '
        'chk_Out04
        '
        Me.chk_Out04.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out04.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out04.Location = New System.Drawing.Point(18, 261)
        Me.chk_Out04.Name = "chk_Out04"
        Me.chk_Out04.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out04.TabIndex = 10
        Me.chk_Out04.Text = "Output 04"
        Me.chk_Out04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out04.UseVisualStyleBackColor = False
        '
        'chk_Out05
        '
        Me.chk_Out05.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out05.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out05.Location = New System.Drawing.Point(18, 292)
        Me.chk_Out05.Name = "chk_Out05"
        Me.chk_Out05.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out05.TabIndex = 11
        Me.chk_Out05.Text = "Output 05"
        Me.chk_Out05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out05.UseVisualStyleBackColor = False
        '
        'chk_Out06
        '
        Me.chk_Out06.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out06.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out06.Location = New System.Drawing.Point(18, 323)
        Me.chk_Out06.Name = "chk_Out06"
        Me.chk_Out06.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out06.TabIndex = 12
        Me.chk_Out06.Text = "Output 06"
        Me.chk_Out06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out06.UseVisualStyleBackColor = False
        '
        'chk_Out07
        '
        Me.chk_Out07.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out07.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out07.Location = New System.Drawing.Point(18, 354)
        Me.chk_Out07.Name = "chk_Out07"
        Me.chk_Out07.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out07.TabIndex = 13
        Me.chk_Out07.Text = "Output 07"
        Me.chk_Out07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out07.UseVisualStyleBackColor = False
        '
        'chk_Out08
        '
        Me.chk_Out08.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out08.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out08.Location = New System.Drawing.Point(18, 385)
        Me.chk_Out08.Name = "chk_Out08"
        Me.chk_Out08.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out08.TabIndex = 14
        Me.chk_Out08.Text = "Output 08"
        Me.chk_Out08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out08.UseVisualStyleBackColor = False
        '
        'chk_Out09
        '
        Me.chk_Out09.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out09.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out09.Location = New System.Drawing.Point(18, 416)
        Me.chk_Out09.Name = "chk_Out09"
        Me.chk_Out09.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out09.TabIndex = 15
        Me.chk_Out09.Text = "Output 09"
        Me.chk_Out09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out09.UseVisualStyleBackColor = False
        '
        'cbo_Functionality
        '
        Me.cbo_Functionality.FormattingEnabled = True
        Me.cbo_Functionality.Location = New System.Drawing.Point(18, 20)
        Me.cbo_Functionality.Name = "cbo_Functionality"
        Me.cbo_Functionality.Size = New System.Drawing.Size(126, 21)
        Me.cbo_Functionality.TabIndex = 0
        '
        'chk_Out10
        '
        Me.chk_Out10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Out10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chk_Out10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Out10.Location = New System.Drawing.Point(18, 447)
        Me.chk_Out10.Name = "chk_Out10"
        Me.chk_Out10.Size = New System.Drawing.Size(170, 25)
        Me.chk_Out10.TabIndex = 16
        Me.chk_Out10.Text = "Output 10"
        Me.chk_Out10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Out10.UseVisualStyleBackColor = False
        '
        'lbl_Functionality
        '
        Me.lbl_Functionality.AutoSize = True
        Me.lbl_Functionality.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Functionality.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Functionality.Location = New System.Drawing.Point(16, 4)
        Me.lbl_Functionality.Name = "lbl_Functionality"
        Me.lbl_Functionality.Size = New System.Drawing.Size(156, 13)
        Me.lbl_Functionality.TabIndex = 622
        Me.lbl_Functionality.Text = "Please select functionality"
        '
        'lbl_SetOut01
        '
        Me.lbl_SetOut01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut01.Location = New System.Drawing.Point(496, 471)
        Me.lbl_SetOut01.Name = "lbl_SetOut01"
        Me.lbl_SetOut01.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut01.TabIndex = 627
        Me.lbl_SetOut01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut02
        '
        Me.lbl_SetOut02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut02.Location = New System.Drawing.Point(510, 471)
        Me.lbl_SetOut02.Name = "lbl_SetOut02"
        Me.lbl_SetOut02.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut02.TabIndex = 627
        Me.lbl_SetOut02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut03
        '
        Me.lbl_SetOut03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut03.Location = New System.Drawing.Point(524, 471)
        Me.lbl_SetOut03.Name = "lbl_SetOut03"
        Me.lbl_SetOut03.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut03.TabIndex = 627
        Me.lbl_SetOut03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut04
        '
        Me.lbl_SetOut04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut04.Location = New System.Drawing.Point(538, 471)
        Me.lbl_SetOut04.Name = "lbl_SetOut04"
        Me.lbl_SetOut04.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut04.TabIndex = 627
        Me.lbl_SetOut04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut05
        '
        Me.lbl_SetOut05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut05.Location = New System.Drawing.Point(552, 471)
        Me.lbl_SetOut05.Name = "lbl_SetOut05"
        Me.lbl_SetOut05.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut05.TabIndex = 627
        Me.lbl_SetOut05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut06
        '
        Me.lbl_SetOut06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut06.Location = New System.Drawing.Point(566, 471)
        Me.lbl_SetOut06.Name = "lbl_SetOut06"
        Me.lbl_SetOut06.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut06.TabIndex = 627
        Me.lbl_SetOut06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut07
        '
        Me.lbl_SetOut07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut07.Location = New System.Drawing.Point(640, 471)
        Me.lbl_SetOut07.Name = "lbl_SetOut07"
        Me.lbl_SetOut07.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut07.TabIndex = 627
        Me.lbl_SetOut07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut08
        '
        Me.lbl_SetOut08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut08.Location = New System.Drawing.Point(690, 471)
        Me.lbl_SetOut08.Name = "lbl_SetOut08"
        Me.lbl_SetOut08.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut08.TabIndex = 627
        Me.lbl_SetOut08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut09
        '
        Me.lbl_SetOut09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut09.Location = New System.Drawing.Point(741, 471)
        Me.lbl_SetOut09.Name = "lbl_SetOut09"
        Me.lbl_SetOut09.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut09.TabIndex = 627
        Me.lbl_SetOut09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SetOut10
        '
        Me.lbl_SetOut10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetOut10.Location = New System.Drawing.Point(791, 471)
        Me.lbl_SetOut10.Name = "lbl_SetOut10"
        Me.lbl_SetOut10.Size = New System.Drawing.Size(11, 15)
        Me.lbl_SetOut10.TabIndex = 627
        Me.lbl_SetOut10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SPIModuleID
        '
        Me.lbl_SPIModuleID.BackColor = System.Drawing.Color.White
        Me.lbl_SPIModuleID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SPIModuleID.Location = New System.Drawing.Point(18, 59)
        Me.lbl_SPIModuleID.Name = "lbl_SPIModuleID"
        Me.lbl_SPIModuleID.Size = New System.Drawing.Size(89, 23)
        Me.lbl_SPIModuleID.TabIndex = 1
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
        Me.lbl_SPIModuleSerialNumber.TabIndex = 3
        Me.lbl_SPIModuleSerialNumber.Text = "...to see this values."
        Me.lbl_SPIModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pb_ModuleImage
        '
        Me.pb_ModuleImage.ErrorImage = Nothing
        Me.pb_ModuleImage.Image = CType(resources.GetObject("pb_ModuleImage.Image"), System.Drawing.Image)
        Me.pb_ModuleImage.Location = New System.Drawing.Point(320, 80)
        Me.pb_ModuleImage.Name = "pb_ModuleImage"
        Me.pb_ModuleImage.Size = New System.Drawing.Size(600, 435)
        Me.pb_ModuleImage.TabIndex = 628
        Me.pb_ModuleImage.TabStop = False
        '
        'lbl_ActOut01
        '
        Me.lbl_ActOut01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut01.Location = New System.Drawing.Point(496, 485)
        Me.lbl_ActOut01.Name = "lbl_ActOut01"
        Me.lbl_ActOut01.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut01.TabIndex = 627
        Me.lbl_ActOut01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut02
        '
        Me.lbl_ActOut02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut02.Location = New System.Drawing.Point(510, 485)
        Me.lbl_ActOut02.Name = "lbl_ActOut02"
        Me.lbl_ActOut02.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut02.TabIndex = 627
        Me.lbl_ActOut02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut03
        '
        Me.lbl_ActOut03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut03.Location = New System.Drawing.Point(524, 485)
        Me.lbl_ActOut03.Name = "lbl_ActOut03"
        Me.lbl_ActOut03.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut03.TabIndex = 627
        Me.lbl_ActOut03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut04
        '
        Me.lbl_ActOut04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut04.Location = New System.Drawing.Point(538, 485)
        Me.lbl_ActOut04.Name = "lbl_ActOut04"
        Me.lbl_ActOut04.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut04.TabIndex = 627
        Me.lbl_ActOut04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut05
        '
        Me.lbl_ActOut05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut05.Location = New System.Drawing.Point(552, 485)
        Me.lbl_ActOut05.Name = "lbl_ActOut05"
        Me.lbl_ActOut05.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut05.TabIndex = 627
        Me.lbl_ActOut05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut06
        '
        Me.lbl_ActOut06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut06.Location = New System.Drawing.Point(566, 485)
        Me.lbl_ActOut06.Name = "lbl_ActOut06"
        Me.lbl_ActOut06.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut06.TabIndex = 627
        Me.lbl_ActOut06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut07
        '
        Me.lbl_ActOut07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut07.Location = New System.Drawing.Point(640, 485)
        Me.lbl_ActOut07.Name = "lbl_ActOut07"
        Me.lbl_ActOut07.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut07.TabIndex = 627
        Me.lbl_ActOut07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut08
        '
        Me.lbl_ActOut08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut08.Location = New System.Drawing.Point(690, 485)
        Me.lbl_ActOut08.Name = "lbl_ActOut08"
        Me.lbl_ActOut08.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut08.TabIndex = 627
        Me.lbl_ActOut08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut09
        '
        Me.lbl_ActOut09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut09.Location = New System.Drawing.Point(741, 485)
        Me.lbl_ActOut09.Name = "lbl_ActOut09"
        Me.lbl_ActOut09.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut09.TabIndex = 627
        Me.lbl_ActOut09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActOut10
        '
        Me.lbl_ActOut10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActOut10.Location = New System.Drawing.Point(791, 485)
        Me.lbl_ActOut10.Name = "lbl_ActOut10"
        Me.lbl_ActOut10.Size = New System.Drawing.Size(11, 15)
        Me.lbl_ActOut10.TabIndex = 627
        Me.lbl_ActOut10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_OutputsDescriptionSet
        '
        Me.lbl_OutputsDescriptionSet.BackColor = System.Drawing.Color.White
        Me.lbl_OutputsDescriptionSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OutputsDescriptionSet.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lbl_OutputsDescriptionSet.Location = New System.Drawing.Point(429, 470)
        Me.lbl_OutputsDescriptionSet.Name = "lbl_OutputsDescriptionSet"
        Me.lbl_OutputsDescriptionSet.Size = New System.Drawing.Size(45, 16)
        Me.lbl_OutputsDescriptionSet.TabIndex = 627
        Me.lbl_OutputsDescriptionSet.Text = "Set"
        Me.lbl_OutputsDescriptionSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OutputsDescriptionActual
        '
        Me.lbl_OutputsDescriptionActual.BackColor = System.Drawing.Color.White
        Me.lbl_OutputsDescriptionActual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OutputsDescriptionActual.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lbl_OutputsDescriptionActual.Location = New System.Drawing.Point(429, 485)
        Me.lbl_OutputsDescriptionActual.Name = "lbl_OutputsDescriptionActual"
        Me.lbl_OutputsDescriptionActual.Size = New System.Drawing.Size(45, 15)
        Me.lbl_OutputsDescriptionActual.TabIndex = 627
        Me.lbl_OutputsDescriptionActual.Text = "Actual"
        Me.lbl_OutputsDescriptionActual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OutputsDescription3
        '
        Me.lbl_OutputsDescription3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OutputsDescription3.Location = New System.Drawing.Point(467, 552)
        Me.lbl_OutputsDescription3.Name = "lbl_OutputsDescription3"
        Me.lbl_OutputsDescription3.Size = New System.Drawing.Size(340, 27)
        Me.lbl_OutputsDescription3.TabIndex = 627
        Me.lbl_OutputsDescription3.Text = "----------------------------------- Outputs -----------------------------------"
        Me.lbl_OutputsDescription3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InputsDescription1
        '
        Me.lbl_InputsDescription1.AutoSize = True
        Me.lbl_InputsDescription1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InputsDescription1.Location = New System.Drawing.Point(535, 47)
        Me.lbl_InputsDescription1.Name = "lbl_InputsDescription1"
        Me.lbl_InputsDescription1.Size = New System.Drawing.Size(338, 13)
        Me.lbl_InputsDescription1.TabIndex = 627
        Me.lbl_InputsDescription1.Text = "------------------------------------ Inputs ------------------------------------"
        Me.lbl_InputsDescription1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_Output10UsedAsPSS
        '
        Me.chk_Output10UsedAsPSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Output10UsedAsPSS.Location = New System.Drawing.Point(194, 443)
        Me.chk_Output10UsedAsPSS.Name = "chk_Output10UsedAsPSS"
        Me.chk_Output10UsedAsPSS.Size = New System.Drawing.Size(90, 35)
        Me.chk_Output10UsedAsPSS.TabIndex = 5
        Me.chk_Output10UsedAsPSS.Text = "Used As PSS"
        Me.chk_Output10UsedAsPSS.UseVisualStyleBackColor = True
        '
        'lbl_ActIn10
        '
        Me.lbl_ActIn10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn10.Location = New System.Drawing.Point(855, 94)
        Me.lbl_ActIn10.Name = "lbl_ActIn10"
        Me.lbl_ActIn10.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn10.TabIndex = 636
        Me.lbl_ActIn10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn09
        '
        Me.lbl_ActIn09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn09.Location = New System.Drawing.Point(819, 94)
        Me.lbl_ActIn09.Name = "lbl_ActIn09"
        Me.lbl_ActIn09.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn09.TabIndex = 635
        Me.lbl_ActIn09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn08
        '
        Me.lbl_ActIn08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn08.Location = New System.Drawing.Point(782, 94)
        Me.lbl_ActIn08.Name = "lbl_ActIn08"
        Me.lbl_ActIn08.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn08.TabIndex = 637
        Me.lbl_ActIn08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn07
        '
        Me.lbl_ActIn07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn07.Location = New System.Drawing.Point(745, 94)
        Me.lbl_ActIn07.Name = "lbl_ActIn07"
        Me.lbl_ActIn07.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn07.TabIndex = 639
        Me.lbl_ActIn07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn06
        '
        Me.lbl_ActIn06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn06.Location = New System.Drawing.Point(709, 94)
        Me.lbl_ActIn06.Name = "lbl_ActIn06"
        Me.lbl_ActIn06.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn06.TabIndex = 638
        Me.lbl_ActIn06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn05
        '
        Me.lbl_ActIn05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn05.Location = New System.Drawing.Point(672, 94)
        Me.lbl_ActIn05.Name = "lbl_ActIn05"
        Me.lbl_ActIn05.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn05.TabIndex = 631
        Me.lbl_ActIn05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn04
        '
        Me.lbl_ActIn04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn04.Location = New System.Drawing.Point(635, 94)
        Me.lbl_ActIn04.Name = "lbl_ActIn04"
        Me.lbl_ActIn04.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn04.TabIndex = 630
        Me.lbl_ActIn04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn03
        '
        Me.lbl_ActIn03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn03.Location = New System.Drawing.Point(599, 94)
        Me.lbl_ActIn03.Name = "lbl_ActIn03"
        Me.lbl_ActIn03.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn03.TabIndex = 632
        Me.lbl_ActIn03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn02
        '
        Me.lbl_ActIn02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn02.Location = New System.Drawing.Point(562, 94)
        Me.lbl_ActIn02.Name = "lbl_ActIn02"
        Me.lbl_ActIn02.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn02.TabIndex = 634
        Me.lbl_ActIn02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActIn01
        '
        Me.lbl_ActIn01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ActIn01.Location = New System.Drawing.Point(526, 94)
        Me.lbl_ActIn01.Name = "lbl_ActIn01"
        Me.lbl_ActIn01.Size = New System.Drawing.Size(11, 30)
        Me.lbl_ActIn01.TabIndex = 633
        Me.lbl_ActIn01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_InputsDescriptionActual
        '
        Me.lbl_InputsDescriptionActual.BackColor = System.Drawing.Color.White
        Me.lbl_InputsDescriptionActual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InputsDescriptionActual.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lbl_InputsDescriptionActual.Location = New System.Drawing.Point(459, 103)
        Me.lbl_InputsDescriptionActual.Name = "lbl_InputsDescriptionActual"
        Me.lbl_InputsDescriptionActual.Size = New System.Drawing.Size(45, 15)
        Me.lbl_InputsDescriptionActual.TabIndex = 627
        Me.lbl_InputsDescriptionActual.Text = "Actual"
        Me.lbl_InputsDescriptionActual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_TimeGapBetweenTwoCommands
        '
        Me.cbo_TimeGapBetweenTwoCommands.FormattingEnabled = True
        Me.cbo_TimeGapBetweenTwoCommands.Location = New System.Drawing.Point(19, 538)
        Me.cbo_TimeGapBetweenTwoCommands.Name = "cbo_TimeGapBetweenTwoCommands"
        Me.cbo_TimeGapBetweenTwoCommands.Size = New System.Drawing.Size(126, 21)
        Me.cbo_TimeGapBetweenTwoCommands.TabIndex = 6
        '
        'lbl_TimeGapBetweenTwoCommands
        '
        Me.lbl_TimeGapBetweenTwoCommands.AutoSize = True
        Me.lbl_TimeGapBetweenTwoCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimeGapBetweenTwoCommands.Location = New System.Drawing.Point(16, 522)
        Me.lbl_TimeGapBetweenTwoCommands.Name = "lbl_TimeGapBetweenTwoCommands"
        Me.lbl_TimeGapBetweenTwoCommands.Size = New System.Drawing.Size(198, 13)
        Me.lbl_TimeGapBetweenTwoCommands.TabIndex = 622
        Me.lbl_TimeGapBetweenTwoCommands.Text = "Time gap between two commands"
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 1
        '
        'chk_LiveView
        '
        Me.chk_LiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_LiveView.Location = New System.Drawing.Point(320, 540)
        Me.chk_LiveView.Name = "chk_LiveView"
        Me.chk_LiveView.Size = New System.Drawing.Size(128, 49)
        Me.chk_LiveView.TabIndex = 19
        Me.chk_LiveView.Text = "Refresh Values"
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
        Me.lbl_SPIModuleVersion.TabIndex = 2
        Me.lbl_SPIModuleVersion.Text = "shing Values""..."
        Me.lbl_SPIModuleVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbo_Out01
        '
        Me.tbo_Out01.Enabled = False
        Me.tbo_Out01.Location = New System.Drawing.Point(194, 252)
        Me.tbo_Out01.Name = "tbo_Out01"
        Me.tbo_Out01.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out01.TabIndex = 640
        Me.tbo_Out01.Visible = False
        '
        'tbo_Out02
        '
        Me.tbo_Out02.Enabled = False
        Me.tbo_Out02.Location = New System.Drawing.Point(194, 271)
        Me.tbo_Out02.Name = "tbo_Out02"
        Me.tbo_Out02.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out02.TabIndex = 640
        Me.tbo_Out02.Visible = False
        '
        'tbo_Out03
        '
        Me.tbo_Out03.Enabled = False
        Me.tbo_Out03.Location = New System.Drawing.Point(194, 290)
        Me.tbo_Out03.Name = "tbo_Out03"
        Me.tbo_Out03.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out03.TabIndex = 640
        Me.tbo_Out03.Visible = False
        '
        'tbo_Out04
        '
        Me.tbo_Out04.Enabled = False
        Me.tbo_Out04.Location = New System.Drawing.Point(194, 309)
        Me.tbo_Out04.Name = "tbo_Out04"
        Me.tbo_Out04.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out04.TabIndex = 640
        Me.tbo_Out04.Visible = False
        '
        'tbo_Out05
        '
        Me.tbo_Out05.Enabled = False
        Me.tbo_Out05.Location = New System.Drawing.Point(194, 328)
        Me.tbo_Out05.Name = "tbo_Out05"
        Me.tbo_Out05.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out05.TabIndex = 640
        Me.tbo_Out05.Visible = False
        '
        'tbo_Out06
        '
        Me.tbo_Out06.Enabled = False
        Me.tbo_Out06.Location = New System.Drawing.Point(194, 347)
        Me.tbo_Out06.Name = "tbo_Out06"
        Me.tbo_Out06.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out06.TabIndex = 640
        Me.tbo_Out06.Visible = False
        '
        'tbo_Out07
        '
        Me.tbo_Out07.Enabled = False
        Me.tbo_Out07.Location = New System.Drawing.Point(194, 366)
        Me.tbo_Out07.Name = "tbo_Out07"
        Me.tbo_Out07.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out07.TabIndex = 640
        Me.tbo_Out07.Visible = False
        '
        'tbo_Out08
        '
        Me.tbo_Out08.Enabled = False
        Me.tbo_Out08.Location = New System.Drawing.Point(194, 385)
        Me.tbo_Out08.Name = "tbo_Out08"
        Me.tbo_Out08.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out08.TabIndex = 640
        Me.tbo_Out08.Visible = False
        '
        'tbo_Out09
        '
        Me.tbo_Out09.Enabled = False
        Me.tbo_Out09.Location = New System.Drawing.Point(194, 404)
        Me.tbo_Out09.Name = "tbo_Out09"
        Me.tbo_Out09.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out09.TabIndex = 640
        Me.tbo_Out09.Visible = False
        '
        'tbo_Out10
        '
        Me.tbo_Out10.Enabled = False
        Me.tbo_Out10.Location = New System.Drawing.Point(194, 423)
        Me.tbo_Out10.Name = "tbo_Out10"
        Me.tbo_Out10.Size = New System.Drawing.Size(87, 20)
        Me.tbo_Out10.TabIndex = 640
        Me.tbo_Out10.Visible = False
        '
        'lbl_tbos
        '
        Me.lbl_tbos.Enabled = False
        Me.lbl_tbos.Location = New System.Drawing.Point(194, 118)
        Me.lbl_tbos.Name = "lbl_tbos"
        Me.lbl_tbos.Size = New System.Drawing.Size(87, 142)
        Me.lbl_tbos.TabIndex = 622
        Me.lbl_tbos.Text = "The text boxes below are not visible and are only used to save the .Text info of t" & _
    "he chk_Outxx and btn_DeselectRelease in the configuration."
        Me.lbl_tbos.Visible = False
        '
        'lbl_Out01
        '
        Me.lbl_Out01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out01.Location = New System.Drawing.Point(490, 518)
        Me.lbl_Out01.Name = "lbl_Out01"
        Me.lbl_Out01.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out01.TabIndex = 627
        Me.lbl_Out01.Text = "01"
        Me.lbl_Out01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out02
        '
        Me.lbl_Out02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out02.Location = New System.Drawing.Point(504, 536)
        Me.lbl_Out02.Name = "lbl_Out02"
        Me.lbl_Out02.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out02.TabIndex = 627
        Me.lbl_Out02.Text = "02"
        Me.lbl_Out02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out03
        '
        Me.lbl_Out03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out03.Location = New System.Drawing.Point(518, 518)
        Me.lbl_Out03.Name = "lbl_Out03"
        Me.lbl_Out03.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out03.TabIndex = 627
        Me.lbl_Out03.Text = "03"
        Me.lbl_Out03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out04
        '
        Me.lbl_Out04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out04.Location = New System.Drawing.Point(532, 536)
        Me.lbl_Out04.Name = "lbl_Out04"
        Me.lbl_Out04.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out04.TabIndex = 627
        Me.lbl_Out04.Text = "04"
        Me.lbl_Out04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out05
        '
        Me.lbl_Out05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out05.Location = New System.Drawing.Point(546, 518)
        Me.lbl_Out05.Name = "lbl_Out05"
        Me.lbl_Out05.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out05.TabIndex = 627
        Me.lbl_Out05.Text = "05"
        Me.lbl_Out05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out06
        '
        Me.lbl_Out06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out06.Location = New System.Drawing.Point(560, 536)
        Me.lbl_Out06.Name = "lbl_Out06"
        Me.lbl_Out06.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out06.TabIndex = 627
        Me.lbl_Out06.Text = "06"
        Me.lbl_Out06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out07
        '
        Me.lbl_Out07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out07.Location = New System.Drawing.Point(634, 519)
        Me.lbl_Out07.Name = "lbl_Out07"
        Me.lbl_Out07.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out07.TabIndex = 627
        Me.lbl_Out07.Text = "07"
        Me.lbl_Out07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out08
        '
        Me.lbl_Out08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out08.Location = New System.Drawing.Point(684, 519)
        Me.lbl_Out08.Name = "lbl_Out08"
        Me.lbl_Out08.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out08.TabIndex = 627
        Me.lbl_Out08.Text = "08"
        Me.lbl_Out08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out09
        '
        Me.lbl_Out09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out09.Location = New System.Drawing.Point(735, 519)
        Me.lbl_Out09.Name = "lbl_Out09"
        Me.lbl_Out09.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out09.TabIndex = 627
        Me.lbl_Out09.Text = "09"
        Me.lbl_Out09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Out10
        '
        Me.lbl_Out10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Out10.Location = New System.Drawing.Point(785, 519)
        Me.lbl_Out10.Name = "lbl_Out10"
        Me.lbl_Out10.Size = New System.Drawing.Size(22, 19)
        Me.lbl_Out10.TabIndex = 627
        Me.lbl_Out10.Text = "10"
        Me.lbl_Out10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In01
        '
        Me.lbl_In01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In01.Location = New System.Drawing.Point(520, 59)
        Me.lbl_In01.Name = "lbl_In01"
        Me.lbl_In01.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In01.TabIndex = 627
        Me.lbl_In01.Text = "01"
        Me.lbl_In01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In02
        '
        Me.lbl_In02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In02.Location = New System.Drawing.Point(558, 59)
        Me.lbl_In02.Name = "lbl_In02"
        Me.lbl_In02.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In02.TabIndex = 627
        Me.lbl_In02.Text = "02"
        Me.lbl_In02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In03
        '
        Me.lbl_In03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In03.Location = New System.Drawing.Point(593, 59)
        Me.lbl_In03.Name = "lbl_In03"
        Me.lbl_In03.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In03.TabIndex = 627
        Me.lbl_In03.Text = "03"
        Me.lbl_In03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In04
        '
        Me.lbl_In04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In04.Location = New System.Drawing.Point(629, 59)
        Me.lbl_In04.Name = "lbl_In04"
        Me.lbl_In04.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In04.TabIndex = 627
        Me.lbl_In04.Text = "04"
        Me.lbl_In04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In05
        '
        Me.lbl_In05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In05.Location = New System.Drawing.Point(666, 59)
        Me.lbl_In05.Name = "lbl_In05"
        Me.lbl_In05.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In05.TabIndex = 627
        Me.lbl_In05.Text = "05"
        Me.lbl_In05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In06
        '
        Me.lbl_In06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In06.Location = New System.Drawing.Point(703, 59)
        Me.lbl_In06.Name = "lbl_In06"
        Me.lbl_In06.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In06.TabIndex = 627
        Me.lbl_In06.Text = "06"
        Me.lbl_In06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In07
        '
        Me.lbl_In07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In07.Location = New System.Drawing.Point(739, 59)
        Me.lbl_In07.Name = "lbl_In07"
        Me.lbl_In07.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In07.TabIndex = 627
        Me.lbl_In07.Text = "07"
        Me.lbl_In07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In08
        '
        Me.lbl_In08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In08.Location = New System.Drawing.Point(776, 59)
        Me.lbl_In08.Name = "lbl_In08"
        Me.lbl_In08.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In08.TabIndex = 627
        Me.lbl_In08.Text = "08"
        Me.lbl_In08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In09
        '
        Me.lbl_In09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In09.Location = New System.Drawing.Point(813, 59)
        Me.lbl_In09.Name = "lbl_In09"
        Me.lbl_In09.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In09.TabIndex = 627
        Me.lbl_In09.Text = "09"
        Me.lbl_In09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_In010
        '
        Me.lbl_In010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_In010.Location = New System.Drawing.Point(849, 59)
        Me.lbl_In010.Name = "lbl_In010"
        Me.lbl_In010.Size = New System.Drawing.Size(22, 19)
        Me.lbl_In010.TabIndex = 627
        Me.lbl_In010.Text = "10"
        Me.lbl_In010.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_DeselectRelease
        '
        Me.tbo_DeselectRelease.Enabled = False
        Me.tbo_DeselectRelease.Location = New System.Drawing.Point(194, 495)
        Me.tbo_DeselectRelease.Name = "tbo_DeselectRelease"
        Me.tbo_DeselectRelease.Size = New System.Drawing.Size(87, 20)
        Me.tbo_DeselectRelease.TabIndex = 640
        Me.tbo_DeselectRelease.Visible = False
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 7000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        '
        'chk_EnableInputAsFlowMeterPWM1
        '
        Me.chk_EnableInputAsFlowMeterPWM1.AutoSize = True
        Me.chk_EnableInputAsFlowMeterPWM1.Location = New System.Drawing.Point(537, 9)
        Me.chk_EnableInputAsFlowMeterPWM1.Name = "chk_EnableInputAsFlowMeterPWM1"
        Me.chk_EnableInputAsFlowMeterPWM1.Size = New System.Drawing.Size(15, 14)
        Me.chk_EnableInputAsFlowMeterPWM1.TabIndex = 1
        Me.chk_EnableInputAsFlowMeterPWM1.UseVisualStyleBackColor = True
        '
        'chk_EnableInputAsFlowMeterPWM2
        '
        Me.chk_EnableInputAsFlowMeterPWM2.AutoSize = True
        Me.chk_EnableInputAsFlowMeterPWM2.Location = New System.Drawing.Point(577, 9)
        Me.chk_EnableInputAsFlowMeterPWM2.Name = "chk_EnableInputAsFlowMeterPWM2"
        Me.chk_EnableInputAsFlowMeterPWM2.Size = New System.Drawing.Size(15, 14)
        Me.chk_EnableInputAsFlowMeterPWM2.TabIndex = 2
        Me.chk_EnableInputAsFlowMeterPWM2.UseVisualStyleBackColor = True
        '
        'lbl_EnableInputaAsFlowMeterPWM_Desc
        '
        Me.lbl_EnableInputaAsFlowMeterPWM_Desc.AutoSize = True
        Me.lbl_EnableInputaAsFlowMeterPWM_Desc.Location = New System.Drawing.Point(599, 9)
        Me.lbl_EnableInputaAsFlowMeterPWM_Desc.Name = "lbl_EnableInputaAsFlowMeterPWM_Desc"
        Me.lbl_EnableInputaAsFlowMeterPWM_Desc.Size = New System.Drawing.Size(321, 13)
        Me.lbl_EnableInputaAsFlowMeterPWM_Desc.TabIndex = 644
        Me.lbl_EnableInputaAsFlowMeterPWM_Desc.Text = "Use inputs as flow meter PWM (only possible on SPI ports 1 and 2)"
        '
        'lbl_WaterMeasurementControl_Desc1
        '
        Me.lbl_WaterMeasurementControl_Desc1.AutoSize = True
        Me.lbl_WaterMeasurementControl_Desc1.Location = New System.Drawing.Point(273, 9)
        Me.lbl_WaterMeasurementControl_Desc1.Name = "lbl_WaterMeasurementControl_Desc1"
        Me.lbl_WaterMeasurementControl_Desc1.Size = New System.Drawing.Size(46, 13)
        Me.lbl_WaterMeasurementControl_Desc1.TabIndex = 645
        Me.lbl_WaterMeasurementControl_Desc1.Text = "Input 01"
        '
        'lbl_WaterMeasurementControl_Desc2
        '
        Me.lbl_WaterMeasurementControl_Desc2.AutoSize = True
        Me.lbl_WaterMeasurementControl_Desc2.Location = New System.Drawing.Point(273, 38)
        Me.lbl_WaterMeasurementControl_Desc2.Name = "lbl_WaterMeasurementControl_Desc2"
        Me.lbl_WaterMeasurementControl_Desc2.Size = New System.Drawing.Size(46, 13)
        Me.lbl_WaterMeasurementControl_Desc2.TabIndex = 645
        Me.lbl_WaterMeasurementControl_Desc2.Text = "Input 02"
        '
        'lbl_EnableInputaAsFlowMeterPWM_Line1
        '
        Me.lbl_EnableInputaAsFlowMeterPWM_Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnableInputaAsFlowMeterPWM_Line1.Location = New System.Drawing.Point(554, 15)
        Me.lbl_EnableInputaAsFlowMeterPWM_Line1.Name = "lbl_EnableInputaAsFlowMeterPWM_Line1"
        Me.lbl_EnableInputaAsFlowMeterPWM_Line1.Size = New System.Drawing.Size(19, 1)
        Me.lbl_EnableInputaAsFlowMeterPWM_Line1.TabIndex = 645
        '
        'lbl_EnableInputaAsFlowMeterPWM_Line2
        '
        Me.lbl_EnableInputaAsFlowMeterPWM_Line2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnableInputaAsFlowMeterPWM_Line2.Location = New System.Drawing.Point(594, 15)
        Me.lbl_EnableInputaAsFlowMeterPWM_Line2.Name = "lbl_EnableInputaAsFlowMeterPWM_Line2"
        Me.lbl_EnableInputaAsFlowMeterPWM_Line2.Size = New System.Drawing.Size(5, 1)
        Me.lbl_EnableInputaAsFlowMeterPWM_Line2.TabIndex = 646
        '
        'btn_WriteWaterflowConfiguration
        '
        Me.btn_WriteWaterflowConfiguration.Location = New System.Drawing.Point(194, 540)
        Me.btn_WriteWaterflowConfiguration.Name = "btn_WriteWaterflowConfiguration"
        Me.btn_WriteWaterflowConfiguration.Size = New System.Drawing.Size(120, 49)
        Me.btn_WriteWaterflowConfiguration.TabIndex = 18
        Me.btn_WriteWaterflowConfiguration.Text = "Write Water Flow configuration into module RAM"
        Me.btn_WriteWaterflowConfiguration.UseVisualStyleBackColor = True
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(319, 3)
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.WaterMeasurementControl01.pbchk_ExpandControl = False
        Me.WaterMeasurementControl01.pbExpandControlPossible = True
        Me.WaterMeasurementControl01.pbLiveViewEnabled = False
        Me.WaterMeasurementControl01.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MaxVal = 0R
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MinVal = 0R
        Me.WaterMeasurementControl01.pdLSBValue = 5.1222741615777544E-09R
        Me.WaterMeasurementControl01.pdPulsesPerLiter = 0R
        Me.WaterMeasurementControl01.pdValueToBeShownInLiveView = 0R
        Me.WaterMeasurementControl01.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl01.psControlName = "Water meassurement input 1"
        Me.WaterMeasurementControl01.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl01.TabIndex = 3
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(319, 32)
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl02.pbchk_ExpandControl = False
        Me.WaterMeasurementControl02.pbExpandControlPossible = True
        Me.WaterMeasurementControl02.pbLiveViewEnabled = False
        Me.WaterMeasurementControl02.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MaxVal = 0R
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MinVal = 0R
        Me.WaterMeasurementControl02.pdLSBValue = 5.1222741615777544E-09R
        Me.WaterMeasurementControl02.pdPulsesPerLiter = 0R
        Me.WaterMeasurementControl02.pdValueToBeShownInLiveView = 0R
        Me.WaterMeasurementControl02.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl02.psControlName = "Water meassurement input 2"
        Me.WaterMeasurementControl02.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl02.TabIndex = 4
        '
        'uc_SPI_IO_Extension_Module_00_00
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_WriteWaterflowConfiguration)
        Me.Controls.Add(Me.lbl_EnableInputaAsFlowMeterPWM_Line2)
        Me.Controls.Add(Me.lbl_EnableInputaAsFlowMeterPWM_Line1)
        Me.Controls.Add(Me.lbl_WaterMeasurementControl_Desc2)
        Me.Controls.Add(Me.lbl_WaterMeasurementControl_Desc1)
        Me.Controls.Add(Me.lbl_EnableInputaAsFlowMeterPWM_Desc)
        Me.Controls.Add(Me.chk_EnableInputAsFlowMeterPWM2)
        Me.Controls.Add(Me.chk_EnableInputAsFlowMeterPWM1)
        Me.Controls.Add(Me.tbo_DeselectRelease)
        Me.Controls.Add(Me.tbo_Out10)
        Me.Controls.Add(Me.tbo_Out09)
        Me.Controls.Add(Me.tbo_Out08)
        Me.Controls.Add(Me.tbo_Out07)
        Me.Controls.Add(Me.tbo_Out06)
        Me.Controls.Add(Me.tbo_Out05)
        Me.Controls.Add(Me.tbo_Out04)
        Me.Controls.Add(Me.tbo_Out03)
        Me.Controls.Add(Me.tbo_Out02)
        Me.Controls.Add(Me.tbo_Out01)
        Me.Controls.Add(Me.chk_LiveView)
        Me.Controls.Add(Me.lbl_ActIn10)
        Me.Controls.Add(Me.lbl_ActIn09)
        Me.Controls.Add(Me.lbl_ActIn08)
        Me.Controls.Add(Me.lbl_ActIn07)
        Me.Controls.Add(Me.lbl_ActIn06)
        Me.Controls.Add(Me.lbl_ActIn05)
        Me.Controls.Add(Me.lbl_ActIn04)
        Me.Controls.Add(Me.lbl_ActIn03)
        Me.Controls.Add(Me.lbl_ActIn02)
        Me.Controls.Add(Me.lbl_ActIn01)
        Me.Controls.Add(Me.chk_Output10UsedAsPSS)
        Me.Controls.Add(Me.lbl_ActOut10)
        Me.Controls.Add(Me.lbl_SetOut10)
        Me.Controls.Add(Me.lbl_ActOut09)
        Me.Controls.Add(Me.lbl_ActOut08)
        Me.Controls.Add(Me.lbl_SetOut09)
        Me.Controls.Add(Me.lbl_ActOut07)
        Me.Controls.Add(Me.lbl_SetOut08)
        Me.Controls.Add(Me.lbl_ActOut06)
        Me.Controls.Add(Me.lbl_SetOut07)
        Me.Controls.Add(Me.lbl_ActOut05)
        Me.Controls.Add(Me.lbl_SetOut06)
        Me.Controls.Add(Me.lbl_ActOut04)
        Me.Controls.Add(Me.lbl_SetOut05)
        Me.Controls.Add(Me.lbl_ActOut03)
        Me.Controls.Add(Me.lbl_SetOut04)
        Me.Controls.Add(Me.lbl_ActOut02)
        Me.Controls.Add(Me.lbl_SetOut03)
        Me.Controls.Add(Me.lbl_InputsDescription1)
        Me.Controls.Add(Me.lbl_In010)
        Me.Controls.Add(Me.lbl_In09)
        Me.Controls.Add(Me.lbl_Out10)
        Me.Controls.Add(Me.lbl_In08)
        Me.Controls.Add(Me.lbl_Out09)
        Me.Controls.Add(Me.lbl_In07)
        Me.Controls.Add(Me.lbl_Out08)
        Me.Controls.Add(Me.lbl_In06)
        Me.Controls.Add(Me.lbl_Out07)
        Me.Controls.Add(Me.lbl_In05)
        Me.Controls.Add(Me.lbl_Out06)
        Me.Controls.Add(Me.lbl_In04)
        Me.Controls.Add(Me.lbl_Out05)
        Me.Controls.Add(Me.lbl_In03)
        Me.Controls.Add(Me.lbl_Out04)
        Me.Controls.Add(Me.lbl_In02)
        Me.Controls.Add(Me.lbl_Out03)
        Me.Controls.Add(Me.lbl_In01)
        Me.Controls.Add(Me.lbl_Out02)
        Me.Controls.Add(Me.lbl_Out01)
        Me.Controls.Add(Me.lbl_OutputsDescription3)
        Me.Controls.Add(Me.lbl_InputsDescriptionActual)
        Me.Controls.Add(Me.lbl_OutputsDescriptionActual)
        Me.Controls.Add(Me.lbl_OutputsDescriptionSet)
        Me.Controls.Add(Me.lbl_ActOut01)
        Me.Controls.Add(Me.lbl_SetOut02)
        Me.Controls.Add(Me.lbl_SetOut01)
        Me.Controls.Add(Me.pb_ModuleImage)
        Me.Controls.Add(Me.lbl_SPIModuleSerialNumber)
        Me.Controls.Add(Me.lbl_SPIModuleVersion)
        Me.Controls.Add(Me.lbl_SPIModuleID)
        Me.Controls.Add(Me.cbo_TimeGapBetweenTwoCommands)
        Me.Controls.Add(Me.cbo_Functionality)
        Me.Controls.Add(Me.lbl_SPIModuleSerialNumber_HeadLine)
        Me.Controls.Add(Me.btn_DeselectRelease)
        Me.Controls.Add(Me.lbl_SPIModuleVersion_HeadLine)
        Me.Controls.Add(Me.lbl_SPIModuleID_HeadLine)
        Me.Controls.Add(Me.lbl_tbos)
        Me.Controls.Add(Me.lbl_TimeGapBetweenTwoCommands)
        Me.Controls.Add(Me.lbl_Functionality)
        Me.Controls.Add(Me.lbl_SetOutputsDescription)
        Me.Controls.Add(Me.chk_Out01)
        Me.Controls.Add(Me.chk_Out02)
        Me.Controls.Add(Me.chk_Out03)
        Me.Controls.Add(Me.chk_Out04)
        Me.Controls.Add(Me.chk_Out05)
        Me.Controls.Add(Me.chk_Out10)
        Me.Controls.Add(Me.chk_Out09)
        Me.Controls.Add(Me.chk_Out08)
        Me.Controls.Add(Me.chk_Out07)
        Me.Controls.Add(Me.chk_Out06)
        Me.Controls.Add(Me.WaterMeasurementControl01)
        Me.Controls.Add(Me.WaterMeasurementControl02)
        Me.Name = "uc_SPI_IO_Extension_Module_00_00"
        Me.Size = New System.Drawing.Size(930, 605)
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
