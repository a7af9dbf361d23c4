Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TFT_7_1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabPage_EnvironmentData = New System.Windows.Forms.TabPage()
        Me.lbl_ModuleSerialNumber_Headline = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_LEMO_X4_ADC_ActualValue_Text = New System.Windows.Forms.Label()
        Me.lbl_LEMO_X4_ADC_ActualValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V_Text = New System.Windows.Forms.Label()
        Me.lbl_DigitalPowerSupplies = New System.Windows.Forms.Label()
        Me.lbl_LEMO_X4_ADC_ActualValue_Rect = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber_Rect = New System.Windows.Forms.Label()
        Me.lbl_DigitalPowerSuppliesRect = New System.Windows.Forms.Label()
        Me.tabctl_TFT = New System.Windows.Forms.TabControl()
        Me.TabPage_Diagnosis = New System.Windows.Forms.TabPage()
        Me.lbl_Seperator2 = New System.Windows.Forms.Label()
        Me.lbl_Seperator1 = New System.Windows.Forms.Label()
        Me.lbl_LEMOs = New System.Windows.Forms.Label()
        Me.lbl_LEDs = New System.Windows.Forms.Label()
        Me.lbl_SwitchesAndButtons = New System.Windows.Forms.Label()
        Me.lbl_LEMOTriggerOut1_X1 = New System.Windows.Forms.Label()
        Me.lbl_LEMOTriggerOut2_X2 = New System.Windows.Forms.Label()
        Me.lbl_LEMOTriggerIn1_X3 = New System.Windows.Forms.Label()
        Me.lbl_LEMOTriggerIn2_X4 = New System.Windows.Forms.Label()
        Me.lbl_LEDH3 = New System.Windows.Forms.Label()
        Me.lbl_LEDH4 = New System.Windows.Forms.Label()
        Me.lbl_LEDH5 = New System.Windows.Forms.Label()
        Me.lbl_LEDH6 = New System.Windows.Forms.Label()
        Me.lbl_LEDOn = New System.Windows.Forms.Label()
        Me.lbl_LEDOff = New System.Windows.Forms.Label()
        Me.lbl_LEDReset = New System.Windows.Forms.Label()
        Me.lbl_LED_nREMOTE_LOCAL = New System.Windows.Forms.Label()
        Me.lbl_StatusButtonON = New System.Windows.Forms.Label()
        Me.lbl_StatusButtonOFF = New System.Windows.Forms.Label()
        Me.lbl_StatusButtonRESET = New System.Windows.Forms.Label()
        Me.lbl_Switch_nRemote_Local = New System.Windows.Forms.Label()
        Me.chk_DiagnosisLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_LEMOsRect = New System.Windows.Forms.Label()
        Me.lbl_SwitchesAndButtonsRect = New System.Windows.Forms.Label()
        Me.lbl_LEDsRect = New System.Windows.Forms.Label()
        Me.Timer250ms = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage_EnvironmentData.SuspendLayout()
        Me.tabctl_TFT.SuspendLayout()
        Me.TabPage_Diagnosis.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage_EnvironmentData
        '
        Me.TabPage_EnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumber_Headline)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabPage_EnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_LEMO_X4_ADC_ActualValue_Text)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_LEMO_X4_ADC_ActualValue)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Text)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Text)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V_Text)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_DigitalPowerSupplies)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_LEMO_X4_ADC_ActualValue_Rect)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumber_Rect)
        Me.TabPage_EnvironmentData.Controls.Add(Me.lbl_DigitalPowerSuppliesRect)
        Me.TabPage_EnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_EnvironmentData.Name = "TabPage_EnvironmentData"
        Me.TabPage_EnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_EnvironmentData.Size = New System.Drawing.Size(537, 232)
        Me.TabPage_EnvironmentData.TabIndex = 0
        Me.TabPage_EnvironmentData.Text = "Environment data"
        '
        'lbl_ModuleSerialNumber_Headline
        '
        Me.lbl_ModuleSerialNumber_Headline.AutoSize = True
        Me.lbl_ModuleSerialNumber_Headline.Location = New System.Drawing.Point(218, 28)
        Me.lbl_ModuleSerialNumber_Headline.Name = "lbl_ModuleSerialNumber_Headline"
        Me.lbl_ModuleSerialNumber_Headline.Size = New System.Drawing.Size(92, 13)
        Me.lbl_ModuleSerialNumber_Headline.TabIndex = 358
        Me.lbl_ModuleSerialNumber_Headline.Text = "TFT serial number"
        Me.lbl_ModuleSerialNumber_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ModuleSerialNumber
        '
        Me.lbl_ModuleSerialNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(221, 46)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Size = New System.Drawing.Size(120, 23)
        Me.lbl_ModuleSerialNumber.TabIndex = 357
        Me.lbl_ModuleSerialNumber.Text = " - - - "
        Me.lbl_ModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.BackColor = System.Drawing.Color.LightCoral
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(374, 183)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(153, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 286
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = False
        '
        'lbl_LEMO_X4_ADC_ActualValue_Text
        '
        Me.lbl_LEMO_X4_ADC_ActualValue_Text.AutoSize = True
        Me.lbl_LEMO_X4_ADC_ActualValue_Text.Location = New System.Drawing.Point(20, 28)
        Me.lbl_LEMO_X4_ADC_ActualValue_Text.Name = "lbl_LEMO_X4_ADC_ActualValue_Text"
        Me.lbl_LEMO_X4_ADC_ActualValue_Text.Size = New System.Drawing.Size(82, 13)
        Me.lbl_LEMO_X4_ADC_ActualValue_Text.TabIndex = 30
        Me.lbl_LEMO_X4_ADC_ActualValue_Text.Text = "X4 / ADC value"
        Me.lbl_LEMO_X4_ADC_ActualValue_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LEMO_X4_ADC_ActualValue
        '
        Me.lbl_LEMO_X4_ADC_ActualValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEMO_X4_ADC_ActualValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEMO_X4_ADC_ActualValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LEMO_X4_ADC_ActualValue.Location = New System.Drawing.Point(26, 46)
        Me.lbl_LEMO_X4_ADC_ActualValue.Name = "lbl_LEMO_X4_ADC_ActualValue"
        Me.lbl_LEMO_X4_ADC_ActualValue.Size = New System.Drawing.Size(120, 23)
        Me.lbl_LEMO_X4_ADC_ActualValue.TabIndex = 29
        Me.lbl_LEMO_X4_ADC_ActualValue.Text = "- - -"
        Me.lbl_LEMO_X4_ADC_ActualValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(59, 139)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(44, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(59, 165)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(44, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(152, 139)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(45, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V_Text
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Location = New System.Drawing.Point(19, 142)
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Name = "lbl_ModuleDigitalPowerPos1_2V_Text"
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V_Text
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Location = New System.Drawing.Point(19, 168)
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Name = "lbl_ModuleDigitalPowerPos2_5V_Text"
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Text = "+2,5V"
        '
        'lbl_ModuleDigitalPowerPos3_3V_Text
        '
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Location = New System.Drawing.Point(112, 142)
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Name = "lbl_ModuleDigitalPowerPos3_3V_Text"
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Text = "+3,3V"
        '
        'lbl_DigitalPowerSupplies
        '
        Me.lbl_DigitalPowerSupplies.AutoSize = True
        Me.lbl_DigitalPowerSupplies.Location = New System.Drawing.Point(20, 115)
        Me.lbl_DigitalPowerSupplies.Name = "lbl_DigitalPowerSupplies"
        Me.lbl_DigitalPowerSupplies.Size = New System.Drawing.Size(109, 13)
        Me.lbl_DigitalPowerSupplies.TabIndex = 1
        Me.lbl_DigitalPowerSupplies.Text = "Digital power supplies"
        '
        'lbl_LEMO_X4_ADC_ActualValue_Rect
        '
        Me.lbl_LEMO_X4_ADC_ActualValue_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LEMO_X4_ADC_ActualValue_Rect.Location = New System.Drawing.Point(16, 34)
        Me.lbl_LEMO_X4_ADC_ActualValue_Rect.Name = "lbl_LEMO_X4_ADC_ActualValue_Rect"
        Me.lbl_LEMO_X4_ADC_ActualValue_Rect.Size = New System.Drawing.Size(186, 40)
        Me.lbl_LEMO_X4_ADC_ActualValue_Rect.TabIndex = 385
        '
        'lbl_ModuleSerialNumber_Rect
        '
        Me.lbl_ModuleSerialNumber_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ModuleSerialNumber_Rect.Location = New System.Drawing.Point(213, 34)
        Me.lbl_ModuleSerialNumber_Rect.Name = "lbl_ModuleSerialNumber_Rect"
        Me.lbl_ModuleSerialNumber_Rect.Size = New System.Drawing.Size(186, 40)
        Me.lbl_ModuleSerialNumber_Rect.TabIndex = 384
        '
        'lbl_DigitalPowerSuppliesRect
        '
        Me.lbl_DigitalPowerSuppliesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DigitalPowerSuppliesRect.Location = New System.Drawing.Point(16, 121)
        Me.lbl_DigitalPowerSuppliesRect.Name = "lbl_DigitalPowerSuppliesRect"
        Me.lbl_DigitalPowerSuppliesRect.Size = New System.Drawing.Size(186, 73)
        Me.lbl_DigitalPowerSuppliesRect.TabIndex = 386
        '
        'tabctl_TFT
        '
        Me.tabctl_TFT.Controls.Add(Me.TabPage_EnvironmentData)
        Me.tabctl_TFT.Controls.Add(Me.TabPage_Diagnosis)
        Me.tabctl_TFT.Location = New System.Drawing.Point(12, 12)
        Me.tabctl_TFT.Name = "tabctl_TFT"
        Me.tabctl_TFT.SelectedIndex = 0
        Me.tabctl_TFT.Size = New System.Drawing.Size(545, 258)
        Me.tabctl_TFT.TabIndex = 115
        '
        'TabPage_Diagnosis
        '
        Me.TabPage_Diagnosis.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_Seperator2)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_Seperator1)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEMOs)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDs)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_SwitchesAndButtons)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEMOTriggerOut1_X1)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEMOTriggerOut2_X2)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEMOTriggerIn1_X3)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEMOTriggerIn2_X4)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDH3)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDH4)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDH5)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDH6)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDOn)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDOff)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDReset)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LED_nREMOTE_LOCAL)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_StatusButtonON)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_StatusButtonOFF)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_StatusButtonRESET)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_Switch_nRemote_Local)
        Me.TabPage_Diagnosis.Controls.Add(Me.chk_DiagnosisLiveView)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEMOsRect)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_SwitchesAndButtonsRect)
        Me.TabPage_Diagnosis.Controls.Add(Me.lbl_LEDsRect)
        Me.TabPage_Diagnosis.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Diagnosis.Name = "TabPage_Diagnosis"
        Me.TabPage_Diagnosis.Size = New System.Drawing.Size(537, 232)
        Me.TabPage_Diagnosis.TabIndex = 1
        Me.TabPage_Diagnosis.Text = "Diagnosis"
        '
        'lbl_Seperator2
        '
        Me.lbl_Seperator2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Seperator2.Location = New System.Drawing.Point(174, 60)
        Me.lbl_Seperator2.Name = "lbl_Seperator2"
        Me.lbl_Seperator2.Size = New System.Drawing.Size(140, 1)
        Me.lbl_Seperator2.TabIndex = 392
        '
        'lbl_Seperator1
        '
        Me.lbl_Seperator1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Seperator1.Location = New System.Drawing.Point(14, 60)
        Me.lbl_Seperator1.Name = "lbl_Seperator1"
        Me.lbl_Seperator1.Size = New System.Drawing.Size(140, 1)
        Me.lbl_Seperator1.TabIndex = 391
        '
        'lbl_LEMOs
        '
        Me.lbl_LEMOs.AutoSize = True
        Me.lbl_LEMOs.Location = New System.Drawing.Point(378, 9)
        Me.lbl_LEMOs.Name = "lbl_LEMOs"
        Me.lbl_LEMOs.Size = New System.Drawing.Size(107, 13)
        Me.lbl_LEMOs.TabIndex = 116
        Me.lbl_LEMOs.Text = "LEMO Trigger In/Out"
        Me.lbl_LEMOs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDs
        '
        Me.lbl_LEDs.AutoSize = True
        Me.lbl_LEDs.Location = New System.Drawing.Point(171, 9)
        Me.lbl_LEDs.Name = "lbl_LEDs"
        Me.lbl_LEDs.Size = New System.Drawing.Size(33, 13)
        Me.lbl_LEDs.TabIndex = 116
        Me.lbl_LEDs.Text = "LEDs"
        Me.lbl_LEDs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_SwitchesAndButtons
        '
        Me.lbl_SwitchesAndButtons.AutoSize = True
        Me.lbl_SwitchesAndButtons.Location = New System.Drawing.Point(12, 9)
        Me.lbl_SwitchesAndButtons.Name = "lbl_SwitchesAndButtons"
        Me.lbl_SwitchesAndButtons.Size = New System.Drawing.Size(110, 13)
        Me.lbl_SwitchesAndButtons.TabIndex = 116
        Me.lbl_SwitchesAndButtons.Text = "Switches and Buttons"
        Me.lbl_SwitchesAndButtons.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEMOTriggerOut1_X1
        '
        Me.lbl_LEMOTriggerOut1_X1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEMOTriggerOut1_X1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEMOTriggerOut1_X1.Location = New System.Drawing.Point(381, 33)
        Me.lbl_LEMOTriggerOut1_X1.Name = "lbl_LEMOTriggerOut1_X1"
        Me.lbl_LEMOTriggerOut1_X1.Size = New System.Drawing.Size(140, 30)
        Me.lbl_LEMOTriggerOut1_X1.TabIndex = 288
        Me.lbl_LEMOTriggerOut1_X1.Text = "- - -"
        Me.lbl_LEMOTriggerOut1_X1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEMOTriggerOut2_X2
        '
        Me.lbl_LEMOTriggerOut2_X2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEMOTriggerOut2_X2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEMOTriggerOut2_X2.Location = New System.Drawing.Point(381, 63)
        Me.lbl_LEMOTriggerOut2_X2.Name = "lbl_LEMOTriggerOut2_X2"
        Me.lbl_LEMOTriggerOut2_X2.Size = New System.Drawing.Size(140, 30)
        Me.lbl_LEMOTriggerOut2_X2.TabIndex = 288
        Me.lbl_LEMOTriggerOut2_X2.Text = "- - -"
        Me.lbl_LEMOTriggerOut2_X2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEMOTriggerIn1_X3
        '
        Me.lbl_LEMOTriggerIn1_X3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEMOTriggerIn1_X3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEMOTriggerIn1_X3.Location = New System.Drawing.Point(381, 93)
        Me.lbl_LEMOTriggerIn1_X3.Name = "lbl_LEMOTriggerIn1_X3"
        Me.lbl_LEMOTriggerIn1_X3.Size = New System.Drawing.Size(140, 30)
        Me.lbl_LEMOTriggerIn1_X3.TabIndex = 288
        Me.lbl_LEMOTriggerIn1_X3.Text = "- - -"
        Me.lbl_LEMOTriggerIn1_X3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEMOTriggerIn2_X4
        '
        Me.lbl_LEMOTriggerIn2_X4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEMOTriggerIn2_X4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEMOTriggerIn2_X4.Location = New System.Drawing.Point(381, 123)
        Me.lbl_LEMOTriggerIn2_X4.Name = "lbl_LEMOTriggerIn2_X4"
        Me.lbl_LEMOTriggerIn2_X4.Size = New System.Drawing.Size(140, 30)
        Me.lbl_LEMOTriggerIn2_X4.TabIndex = 288
        Me.lbl_LEMOTriggerIn2_X4.Text = "- - -"
        Me.lbl_LEMOTriggerIn2_X4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDH3
        '
        Me.lbl_LEDH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEDH3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEDH3.Location = New System.Drawing.Point(174, 135)
        Me.lbl_LEDH3.Name = "lbl_LEDH3"
        Me.lbl_LEDH3.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LEDH3.TabIndex = 288
        Me.lbl_LEDH3.Text = "- - -"
        Me.lbl_LEDH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDH4
        '
        Me.lbl_LEDH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEDH4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEDH4.Location = New System.Drawing.Point(174, 155)
        Me.lbl_LEDH4.Name = "lbl_LEDH4"
        Me.lbl_LEDH4.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LEDH4.TabIndex = 288
        Me.lbl_LEDH4.Text = "- - -"
        Me.lbl_LEDH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDH5
        '
        Me.lbl_LEDH5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEDH5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEDH5.Location = New System.Drawing.Point(174, 175)
        Me.lbl_LEDH5.Name = "lbl_LEDH5"
        Me.lbl_LEDH5.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LEDH5.TabIndex = 288
        Me.lbl_LEDH5.Text = "- - -"
        Me.lbl_LEDH5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDH6
        '
        Me.lbl_LEDH6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEDH6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEDH6.Location = New System.Drawing.Point(174, 195)
        Me.lbl_LEDH6.Name = "lbl_LEDH6"
        Me.lbl_LEDH6.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LEDH6.TabIndex = 288
        Me.lbl_LEDH6.Text = "- - -"
        Me.lbl_LEDH6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDOn
        '
        Me.lbl_LEDOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEDOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEDOn.Location = New System.Drawing.Point(174, 67)
        Me.lbl_LEDOn.Name = "lbl_LEDOn"
        Me.lbl_LEDOn.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LEDOn.TabIndex = 288
        Me.lbl_LEDOn.Text = "- - -"
        Me.lbl_LEDOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDOff
        '
        Me.lbl_LEDOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEDOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEDOff.Location = New System.Drawing.Point(174, 87)
        Me.lbl_LEDOff.Name = "lbl_LEDOff"
        Me.lbl_LEDOff.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LEDOff.TabIndex = 288
        Me.lbl_LEDOff.Text = "- - -"
        Me.lbl_LEDOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LEDReset
        '
        Me.lbl_LEDReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LEDReset.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LEDReset.Location = New System.Drawing.Point(174, 107)
        Me.lbl_LEDReset.Name = "lbl_LEDReset"
        Me.lbl_LEDReset.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LEDReset.TabIndex = 288
        Me.lbl_LEDReset.Text = "- - -"
        Me.lbl_LEDReset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LED_nREMOTE_LOCAL
        '
        Me.lbl_LED_nREMOTE_LOCAL.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LED_nREMOTE_LOCAL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LED_nREMOTE_LOCAL.Location = New System.Drawing.Point(174, 33)
        Me.lbl_LED_nREMOTE_LOCAL.Name = "lbl_LED_nREMOTE_LOCAL"
        Me.lbl_LED_nREMOTE_LOCAL.Size = New System.Drawing.Size(140, 20)
        Me.lbl_LED_nREMOTE_LOCAL.TabIndex = 288
        Me.lbl_LED_nREMOTE_LOCAL.Text = "- - -"
        Me.lbl_LED_nREMOTE_LOCAL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusButtonON
        '
        Me.lbl_StatusButtonON.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_StatusButtonON.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusButtonON.Location = New System.Drawing.Point(13, 67)
        Me.lbl_StatusButtonON.Name = "lbl_StatusButtonON"
        Me.lbl_StatusButtonON.Size = New System.Drawing.Size(140, 20)
        Me.lbl_StatusButtonON.TabIndex = 288
        Me.lbl_StatusButtonON.Text = "- - -"
        Me.lbl_StatusButtonON.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusButtonOFF
        '
        Me.lbl_StatusButtonOFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_StatusButtonOFF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusButtonOFF.Location = New System.Drawing.Point(13, 87)
        Me.lbl_StatusButtonOFF.Name = "lbl_StatusButtonOFF"
        Me.lbl_StatusButtonOFF.Size = New System.Drawing.Size(140, 20)
        Me.lbl_StatusButtonOFF.TabIndex = 288
        Me.lbl_StatusButtonOFF.Text = "- - -"
        Me.lbl_StatusButtonOFF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusButtonRESET
        '
        Me.lbl_StatusButtonRESET.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_StatusButtonRESET.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusButtonRESET.Location = New System.Drawing.Point(13, 107)
        Me.lbl_StatusButtonRESET.Name = "lbl_StatusButtonRESET"
        Me.lbl_StatusButtonRESET.Size = New System.Drawing.Size(140, 20)
        Me.lbl_StatusButtonRESET.TabIndex = 288
        Me.lbl_StatusButtonRESET.Text = "- - -"
        Me.lbl_StatusButtonRESET.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Switch_nRemote_Local
        '
        Me.lbl_Switch_nRemote_Local.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Switch_nRemote_Local.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Switch_nRemote_Local.Location = New System.Drawing.Point(14, 33)
        Me.lbl_Switch_nRemote_Local.Name = "lbl_Switch_nRemote_Local"
        Me.lbl_Switch_nRemote_Local.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Switch_nRemote_Local.TabIndex = 288
        Me.lbl_Switch_nRemote_Local.Text = "- - -"
        Me.lbl_Switch_nRemote_Local.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_DiagnosisLiveView
        '
        Me.chk_DiagnosisLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_DiagnosisLiveView.BackColor = System.Drawing.Color.LightCoral
        Me.chk_DiagnosisLiveView.Location = New System.Drawing.Point(374, 183)
        Me.chk_DiagnosisLiveView.Name = "chk_DiagnosisLiveView"
        Me.chk_DiagnosisLiveView.Size = New System.Drawing.Size(153, 44)
        Me.chk_DiagnosisLiveView.TabIndex = 287
        Me.chk_DiagnosisLiveView.Text = "Live View"
        Me.chk_DiagnosisLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_DiagnosisLiveView.UseVisualStyleBackColor = False
        '
        'lbl_LEMOsRect
        '
        Me.lbl_LEMOsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LEMOsRect.Location = New System.Drawing.Point(376, 16)
        Me.lbl_LEMOsRect.Name = "lbl_LEMOsRect"
        Me.lbl_LEMOsRect.Size = New System.Drawing.Size(152, 144)
        Me.lbl_LEMOsRect.TabIndex = 388
        '
        'lbl_SwitchesAndButtonsRect
        '
        Me.lbl_SwitchesAndButtonsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SwitchesAndButtonsRect.Location = New System.Drawing.Point(8, 16)
        Me.lbl_SwitchesAndButtonsRect.Name = "lbl_SwitchesAndButtonsRect"
        Me.lbl_SwitchesAndButtonsRect.Size = New System.Drawing.Size(151, 118)
        Me.lbl_SwitchesAndButtonsRect.TabIndex = 389
        '
        'lbl_LEDsRect
        '
        Me.lbl_LEDsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LEDsRect.Location = New System.Drawing.Point(169, 16)
        Me.lbl_LEDsRect.Name = "lbl_LEDsRect"
        Me.lbl_LEDsRect.Size = New System.Drawing.Size(151, 206)
        Me.lbl_LEDsRect.TabIndex = 390
        '
        'Timer250ms
        '
        Me.Timer250ms.Interval = 250
        '
        'frm_TFT_7_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(569, 282)
        Me.Controls.Add(Me.tabctl_TFT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_TFT_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "ToolTFT"
        Me.TabPage_EnvironmentData.ResumeLayout(False)
        Me.TabPage_EnvironmentData.PerformLayout()
        Me.tabctl_TFT.ResumeLayout(False)
        Me.TabPage_Diagnosis.ResumeLayout(False)
        Me.TabPage_Diagnosis.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage_EnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents lbl_LEMO_X4_ADC_ActualValue_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMO_X4_ADC_ActualValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalPowerSupplies As System.Windows.Forms.Label
    Friend WithEvents tabctl_TFT As System.Windows.Forms.TabControl
    Friend WithEvents Timer250ms As System.Windows.Forms.Timer
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage_Diagnosis As System.Windows.Forms.TabPage
    Friend WithEvents chk_DiagnosisLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ModuleSerialNumber_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_LED_nREMOTE_LOCAL As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusButtonON As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusButtonOFF As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusButtonRESET As System.Windows.Forms.Label
    Friend WithEvents lbl_Switch_nRemote_Local As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDH6 As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDOn As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDOff As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDReset As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMOTriggerIn2_X4 As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMOTriggerOut1_X1 As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMOTriggerOut2_X2 As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMOTriggerIn1_X3 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchesAndButtons As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMOs As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDs As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMO_X4_ADC_ActualValue_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalPowerSuppliesRect As System.Windows.Forms.Label
    Friend WithEvents lbl_LEMOsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchesAndButtonsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_LEDsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_Seperator1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Seperator2 As System.Windows.Forms.Label
End Class
End Namespace
