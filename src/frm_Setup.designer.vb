Namespace Power_Config_Advanced
Partial Class frm_Setup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.tp_USIConnections = New System.Windows.Forms.TabPage()
        Me.lbl_moduleDescriptonWindow = New System.Windows.Forms.Label()
        Me.btn_StartUSIRescan = New System.Windows.Forms.Button()
        Me.USI_NAME_11 = New System.Windows.Forms.Label()
        Me.USI_NAME_10 = New System.Windows.Forms.Label()
        Me.USI_NAME_09 = New System.Windows.Forms.Label()
        Me.USI_NAME_08 = New System.Windows.Forms.Label()
        Me.USI_NAME_07 = New System.Windows.Forms.Label()
        Me.USI_NAME_06 = New System.Windows.Forms.Label()
        Me.USI_NAME_05 = New System.Windows.Forms.Label()
        Me.USI_NAME_04 = New System.Windows.Forms.Label()
        Me.USI_NAME_03 = New System.Windows.Forms.Label()
        Me.USI_NAME_02 = New System.Windows.Forms.Label()
        Me.USI_NAME_01 = New System.Windows.Forms.Label()
        Me.lb_ModuleTypeSelection = New System.Windows.Forms.ListBox()
        Me.rtf_ModuleInfoAndMDSContent = New System.Windows.Forms.RichTextBox()
        Me.USI_10_07 = New System.Windows.Forms.Button()
        Me.USI_10_03 = New System.Windows.Forms.Button()
        Me.USI_10_06 = New System.Windows.Forms.Button()
        Me.USI_10_02 = New System.Windows.Forms.Button()
        Me.USI_10_08 = New System.Windows.Forms.Button()
        Me.USI_10_04 = New System.Windows.Forms.Button()
        Me.USI_10_05 = New System.Windows.Forms.Button()
        Me.USI_10_01 = New System.Windows.Forms.Button()
        Me.USI_09_07 = New System.Windows.Forms.Button()
        Me.USI_09_03 = New System.Windows.Forms.Button()
        Me.USI_09_06 = New System.Windows.Forms.Button()
        Me.USI_09_02 = New System.Windows.Forms.Button()
        Me.USI_09_08 = New System.Windows.Forms.Button()
        Me.USI_09_04 = New System.Windows.Forms.Button()
        Me.USI_09_05 = New System.Windows.Forms.Button()
        Me.USI_09_01 = New System.Windows.Forms.Button()
        Me.USI_08_07 = New System.Windows.Forms.Button()
        Me.USI_08_03 = New System.Windows.Forms.Button()
        Me.USI_08_06 = New System.Windows.Forms.Button()
        Me.USI_08_02 = New System.Windows.Forms.Button()
        Me.USI_08_08 = New System.Windows.Forms.Button()
        Me.USI_08_04 = New System.Windows.Forms.Button()
        Me.USI_08_05 = New System.Windows.Forms.Button()
        Me.USI_08_01 = New System.Windows.Forms.Button()
        Me.USI_07_07 = New System.Windows.Forms.Button()
        Me.USI_07_03 = New System.Windows.Forms.Button()
        Me.USI_07_06 = New System.Windows.Forms.Button()
        Me.USI_07_02 = New System.Windows.Forms.Button()
        Me.USI_07_08 = New System.Windows.Forms.Button()
        Me.USI_07_04 = New System.Windows.Forms.Button()
        Me.USI_07_05 = New System.Windows.Forms.Button()
        Me.USI_07_01 = New System.Windows.Forms.Button()
        Me.USI_11_01 = New System.Windows.Forms.Button()
        Me.btn_CompareExpectedUSIModuleConnection = New System.Windows.Forms.Button()
        Me.chk_EnableUSIConnectionSetup = New System.Windows.Forms.CheckBox()
        Me.USI_06_07 = New System.Windows.Forms.Button()
        Me.USI_05_07 = New System.Windows.Forms.Button()
        Me.USI_04_07 = New System.Windows.Forms.Button()
        Me.USI_03_07 = New System.Windows.Forms.Button()
        Me.USI_02_07 = New System.Windows.Forms.Button()
        Me.USI_01_07 = New System.Windows.Forms.Button()
        Me.USI_06_03 = New System.Windows.Forms.Button()
        Me.USI_05_03 = New System.Windows.Forms.Button()
        Me.USI_04_03 = New System.Windows.Forms.Button()
        Me.USI_03_03 = New System.Windows.Forms.Button()
        Me.USI_02_03 = New System.Windows.Forms.Button()
        Me.USI_01_03 = New System.Windows.Forms.Button()
        Me.USI_06_06 = New System.Windows.Forms.Button()
        Me.USI_05_06 = New System.Windows.Forms.Button()
        Me.USI_04_06 = New System.Windows.Forms.Button()
        Me.USI_03_06 = New System.Windows.Forms.Button()
        Me.USI_02_06 = New System.Windows.Forms.Button()
        Me.USI_01_06 = New System.Windows.Forms.Button()
        Me.USI_06_02 = New System.Windows.Forms.Button()
        Me.USI_05_02 = New System.Windows.Forms.Button()
        Me.USI_04_02 = New System.Windows.Forms.Button()
        Me.USI_03_02 = New System.Windows.Forms.Button()
        Me.USI_02_02 = New System.Windows.Forms.Button()
        Me.USI_01_02 = New System.Windows.Forms.Button()
        Me.USI_06_08 = New System.Windows.Forms.Button()
        Me.USI_05_08 = New System.Windows.Forms.Button()
        Me.USI_04_08 = New System.Windows.Forms.Button()
        Me.USI_03_08 = New System.Windows.Forms.Button()
        Me.USI_02_08 = New System.Windows.Forms.Button()
        Me.USI_01_08 = New System.Windows.Forms.Button()
        Me.USI_06_04 = New System.Windows.Forms.Button()
        Me.USI_05_04 = New System.Windows.Forms.Button()
        Me.USI_04_04 = New System.Windows.Forms.Button()
        Me.USI_03_04 = New System.Windows.Forms.Button()
        Me.USI_02_04 = New System.Windows.Forms.Button()
        Me.USI_01_04 = New System.Windows.Forms.Button()
        Me.USI_06_05 = New System.Windows.Forms.Button()
        Me.USI_05_05 = New System.Windows.Forms.Button()
        Me.USI_04_05 = New System.Windows.Forms.Button()
        Me.USI_03_05 = New System.Windows.Forms.Button()
        Me.USI_02_05 = New System.Windows.Forms.Button()
        Me.USI_01_05 = New System.Windows.Forms.Button()
        Me.USI_06_01 = New System.Windows.Forms.Button()
        Me.USI_05_01 = New System.Windows.Forms.Button()
        Me.USI_04_01 = New System.Windows.Forms.Button()
        Me.USI_03_01 = New System.Windows.Forms.Button()
        Me.USI_02_01 = New System.Windows.Forms.Button()
        Me.USI_01_01 = New System.Windows.Forms.Button()
        Me.USI_00_00 = New System.Windows.Forms.Button()
        Me.lbl_StylizedUSIConnectionLine01 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine02 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine11 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine10 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine09 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine08 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine07 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine06 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine05 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine04 = New System.Windows.Forms.Label()
        Me.lbl_StylizedUSIConnectionLine03 = New System.Windows.Forms.Label()
        Me.tc_TabControl = New System.Windows.Forms.TabControl()
        Me.ToolTip_USIConfiguration = New System.Windows.Forms.ToolTip(Me.components)
        Me.tp_USIConnections.SuspendLayout()
        Me.tc_TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'tp_USIConnections
        '
        Me.tp_USIConnections.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tp_USIConnections.Controls.Add(Me.lbl_moduleDescriptonWindow)
        Me.tp_USIConnections.Controls.Add(Me.btn_StartUSIRescan)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_11)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_10)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_09)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_NAME_01)
        Me.tp_USIConnections.Controls.Add(Me.lb_ModuleTypeSelection)
        Me.tp_USIConnections.Controls.Add(Me.rtf_ModuleInfoAndMDSContent)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_10_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_09_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_08_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_07_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_11_01)
        Me.tp_USIConnections.Controls.Add(Me.btn_CompareExpectedUSIModuleConnection)
        Me.tp_USIConnections.Controls.Add(Me.chk_EnableUSIConnectionSetup)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_07)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_03)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_06)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_02)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_08)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_04)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_05)
        Me.tp_USIConnections.Controls.Add(Me.USI_06_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_05_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_04_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_03_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_02_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_01_01)
        Me.tp_USIConnections.Controls.Add(Me.USI_00_00)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine01)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine02)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine11)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine10)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine09)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine08)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine07)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine06)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine05)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine04)
        Me.tp_USIConnections.Controls.Add(Me.lbl_StylizedUSIConnectionLine03)
        Me.tp_USIConnections.Location = New System.Drawing.Point(4, 22)
        Me.tp_USIConnections.Name = "tp_USIConnections"
        Me.tp_USIConnections.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_USIConnections.Size = New System.Drawing.Size(1062, 644)
        Me.tp_USIConnections.TabIndex = 0
        Me.tp_USIConnections.Text = "USI connections"
        '
        'lbl_moduleDescriptonWindow
        '
        Me.lbl_moduleDescriptonWindow.AutoSize = True
        Me.lbl_moduleDescriptonWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_moduleDescriptonWindow.Location = New System.Drawing.Point(391, 383)
        Me.lbl_moduleDescriptonWindow.Name = "lbl_moduleDescriptonWindow"
        Me.lbl_moduleDescriptonWindow.Size = New System.Drawing.Size(160, 13)
        Me.lbl_moduleDescriptonWindow.TabIndex = 183
        Me.lbl_moduleDescriptonWindow.Text = "Module description window"
        '
        'btn_StartUSIRescan
        '
        Me.btn_StartUSIRescan.Location = New System.Drawing.Point(245, 599)
        Me.btn_StartUSIRescan.Name = "btn_StartUSIRescan"
        Me.btn_StartUSIRescan.Size = New System.Drawing.Size(143, 35)
        Me.btn_StartUSIRescan.TabIndex = 168
        Me.btn_StartUSIRescan.Text = "Start USI rescan on MFU"
        Me.btn_StartUSIRescan.UseVisualStyleBackColor = True
        '
        'USI_NAME_11
        '
        Me.USI_NAME_11.Location = New System.Drawing.Point(965, 39)
        Me.USI_NAME_11.Name = "USI_NAME_11"
        Me.USI_NAME_11.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_11.TabIndex = 167
        Me.USI_NAME_11.Text = "USI 11"
        Me.USI_NAME_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_10
        '
        Me.USI_NAME_10.Location = New System.Drawing.Point(869, 39)
        Me.USI_NAME_10.Name = "USI_NAME_10"
        Me.USI_NAME_10.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_10.TabIndex = 166
        Me.USI_NAME_10.Text = "USI 10"
        Me.USI_NAME_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_09
        '
        Me.USI_NAME_09.Location = New System.Drawing.Point(773, 39)
        Me.USI_NAME_09.Name = "USI_NAME_09"
        Me.USI_NAME_09.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_09.TabIndex = 165
        Me.USI_NAME_09.Text = "USI 9"
        Me.USI_NAME_09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_08
        '
        Me.USI_NAME_08.Location = New System.Drawing.Point(677, 39)
        Me.USI_NAME_08.Name = "USI_NAME_08"
        Me.USI_NAME_08.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_08.TabIndex = 164
        Me.USI_NAME_08.Text = "USI 8"
        Me.USI_NAME_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_07
        '
        Me.USI_NAME_07.Location = New System.Drawing.Point(581, 39)
        Me.USI_NAME_07.Name = "USI_NAME_07"
        Me.USI_NAME_07.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_07.TabIndex = 163
        Me.USI_NAME_07.Text = "USI 7"
        Me.USI_NAME_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_06
        '
        Me.USI_NAME_06.Location = New System.Drawing.Point(485, 39)
        Me.USI_NAME_06.Name = "USI_NAME_06"
        Me.USI_NAME_06.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_06.TabIndex = 162
        Me.USI_NAME_06.Text = "USI 6"
        Me.USI_NAME_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_05
        '
        Me.USI_NAME_05.Location = New System.Drawing.Point(389, 39)
        Me.USI_NAME_05.Name = "USI_NAME_05"
        Me.USI_NAME_05.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_05.TabIndex = 161
        Me.USI_NAME_05.Text = "USI 5"
        Me.USI_NAME_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_04
        '
        Me.USI_NAME_04.Location = New System.Drawing.Point(292, 39)
        Me.USI_NAME_04.Name = "USI_NAME_04"
        Me.USI_NAME_04.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_04.TabIndex = 160
        Me.USI_NAME_04.Text = "USI 4"
        Me.USI_NAME_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_03
        '
        Me.USI_NAME_03.Location = New System.Drawing.Point(197, 39)
        Me.USI_NAME_03.Name = "USI_NAME_03"
        Me.USI_NAME_03.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_03.TabIndex = 159
        Me.USI_NAME_03.Text = "USI 3"
        Me.USI_NAME_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_02
        '
        Me.USI_NAME_02.Location = New System.Drawing.Point(101, 39)
        Me.USI_NAME_02.Name = "USI_NAME_02"
        Me.USI_NAME_02.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_02.TabIndex = 158
        Me.USI_NAME_02.Text = "USI 2"
        Me.USI_NAME_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USI_NAME_01
        '
        Me.USI_NAME_01.Location = New System.Drawing.Point(5, 39)
        Me.USI_NAME_01.Name = "USI_NAME_01"
        Me.USI_NAME_01.Size = New System.Drawing.Size(90, 15)
        Me.USI_NAME_01.TabIndex = 156
        Me.USI_NAME_01.Text = "USI 1"
        Me.USI_NAME_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_ModuleTypeSelection
        '
        Me.lb_ModuleTypeSelection.FormattingEnabled = True
        Me.lb_ModuleTypeSelection.Location = New System.Drawing.Point(10, 424)
        Me.lb_ModuleTypeSelection.Name = "lb_ModuleTypeSelection"
        Me.lb_ModuleTypeSelection.Size = New System.Drawing.Size(377, 173)
        Me.lb_ModuleTypeSelection.Sorted = True
        Me.lb_ModuleTypeSelection.TabIndex = 152
        '
        'rtf_ModuleInfoAndMDSContent
        '
        Me.rtf_ModuleInfoAndMDSContent.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtf_ModuleInfoAndMDSContent.Location = New System.Drawing.Point(390, 400)
        Me.rtf_ModuleInfoAndMDSContent.Name = "rtf_ModuleInfoAndMDSContent"
        Me.rtf_ModuleInfoAndMDSContent.Size = New System.Drawing.Size(665, 234)
        Me.rtf_ModuleInfoAndMDSContent.TabIndex = 151
        Me.rtf_ModuleInfoAndMDSContent.Text = ""
        '
        'USI_10_07
        '
        Me.USI_10_07.Location = New System.Drawing.Point(869, 297)
        Me.USI_10_07.Name = "USI_10_07"
        Me.USI_10_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_07.TabIndex = 144
        Me.USI_10_07.Tag = ""
        Me.USI_10_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_07, "Right click to open the form")
        Me.USI_10_07.UseVisualStyleBackColor = True
        '
        'USI_10_03
        '
        Me.USI_10_03.Location = New System.Drawing.Point(869, 137)
        Me.USI_10_03.Name = "USI_10_03"
        Me.USI_10_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_03.TabIndex = 140
        Me.USI_10_03.Tag = ""
        Me.USI_10_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_03, "Right click to open the form")
        Me.USI_10_03.UseVisualStyleBackColor = True
        '
        'USI_10_06
        '
        Me.USI_10_06.Location = New System.Drawing.Point(869, 257)
        Me.USI_10_06.Name = "USI_10_06"
        Me.USI_10_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_06.TabIndex = 143
        Me.USI_10_06.Tag = ""
        Me.USI_10_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_06, "Right click to open the form")
        Me.USI_10_06.UseVisualStyleBackColor = True
        '
        'USI_10_02
        '
        Me.USI_10_02.Location = New System.Drawing.Point(869, 97)
        Me.USI_10_02.Name = "USI_10_02"
        Me.USI_10_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_02.TabIndex = 139
        Me.USI_10_02.Tag = ""
        Me.USI_10_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_02, "Right click to open the form")
        Me.USI_10_02.UseVisualStyleBackColor = True
        '
        'USI_10_08
        '
        Me.USI_10_08.Location = New System.Drawing.Point(869, 337)
        Me.USI_10_08.Name = "USI_10_08"
        Me.USI_10_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_08.TabIndex = 145
        Me.USI_10_08.Tag = ""
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_08, "Right click to open the form")
        Me.USI_10_08.UseVisualStyleBackColor = True
        '
        'USI_10_04
        '
        Me.USI_10_04.Location = New System.Drawing.Point(869, 177)
        Me.USI_10_04.Name = "USI_10_04"
        Me.USI_10_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_04.TabIndex = 141
        Me.USI_10_04.Tag = ""
        Me.USI_10_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_04, "Right click to open the form")
        Me.USI_10_04.UseVisualStyleBackColor = True
        '
        'USI_10_05
        '
        Me.USI_10_05.Location = New System.Drawing.Point(869, 217)
        Me.USI_10_05.Name = "USI_10_05"
        Me.USI_10_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_05.TabIndex = 142
        Me.USI_10_05.Tag = ""
        Me.USI_10_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_05, "Right click to open the form")
        Me.USI_10_05.UseVisualStyleBackColor = True
        '
        'USI_10_01
        '
        Me.USI_10_01.Location = New System.Drawing.Point(869, 57)
        Me.USI_10_01.Name = "USI_10_01"
        Me.USI_10_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_10_01.TabIndex = 138
        Me.USI_10_01.Tag = ""
        Me.USI_10_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_10_01, "Right click to open the form")
        Me.USI_10_01.UseVisualStyleBackColor = True
        '
        'USI_09_07
        '
        Me.USI_09_07.Location = New System.Drawing.Point(773, 297)
        Me.USI_09_07.Name = "USI_09_07"
        Me.USI_09_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_07.TabIndex = 136
        Me.USI_09_07.Tag = ""
        Me.USI_09_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_07, "Right click to open the form")
        Me.USI_09_07.UseVisualStyleBackColor = True
        '
        'USI_09_03
        '
        Me.USI_09_03.Location = New System.Drawing.Point(773, 137)
        Me.USI_09_03.Name = "USI_09_03"
        Me.USI_09_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_03.TabIndex = 132
        Me.USI_09_03.Tag = ""
        Me.USI_09_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_03, "Right click to open the form")
        Me.USI_09_03.UseVisualStyleBackColor = True
        '
        'USI_09_06
        '
        Me.USI_09_06.Location = New System.Drawing.Point(773, 257)
        Me.USI_09_06.Name = "USI_09_06"
        Me.USI_09_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_06.TabIndex = 135
        Me.USI_09_06.Tag = ""
        Me.USI_09_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_06, "Right click to open the form")
        Me.USI_09_06.UseVisualStyleBackColor = True
        '
        'USI_09_02
        '
        Me.USI_09_02.Location = New System.Drawing.Point(773, 97)
        Me.USI_09_02.Name = "USI_09_02"
        Me.USI_09_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_02.TabIndex = 131
        Me.USI_09_02.Tag = ""
        Me.USI_09_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_02, "Right click to open the form")
        Me.USI_09_02.UseVisualStyleBackColor = True
        '
        'USI_09_08
        '
        Me.USI_09_08.Location = New System.Drawing.Point(773, 337)
        Me.USI_09_08.Name = "USI_09_08"
        Me.USI_09_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_08.TabIndex = 137
        Me.USI_09_08.Tag = ""
        Me.USI_09_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_08, "Right click to open the form")
        Me.USI_09_08.UseVisualStyleBackColor = True
        '
        'USI_09_04
        '
        Me.USI_09_04.Location = New System.Drawing.Point(773, 177)
        Me.USI_09_04.Name = "USI_09_04"
        Me.USI_09_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_04.TabIndex = 133
        Me.USI_09_04.Tag = ""
        Me.USI_09_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_04, "Right click to open the form")
        Me.USI_09_04.UseVisualStyleBackColor = True
        '
        'USI_09_05
        '
        Me.USI_09_05.Location = New System.Drawing.Point(773, 217)
        Me.USI_09_05.Name = "USI_09_05"
        Me.USI_09_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_05.TabIndex = 134
        Me.USI_09_05.Tag = ""
        Me.USI_09_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_05, "Right click to open the form")
        Me.USI_09_05.UseVisualStyleBackColor = True
        '
        'USI_09_01
        '
        Me.USI_09_01.Location = New System.Drawing.Point(773, 57)
        Me.USI_09_01.Name = "USI_09_01"
        Me.USI_09_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_09_01.TabIndex = 130
        Me.USI_09_01.Tag = ""
        Me.USI_09_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_09_01, "Right click to open the form")
        Me.USI_09_01.UseVisualStyleBackColor = True
        '
        'USI_08_07
        '
        Me.USI_08_07.Location = New System.Drawing.Point(677, 297)
        Me.USI_08_07.Name = "USI_08_07"
        Me.USI_08_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_07.TabIndex = 128
        Me.USI_08_07.Tag = ""
        Me.USI_08_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_07, "Right click to open the form")
        Me.USI_08_07.UseVisualStyleBackColor = True
        '
        'USI_08_03
        '
        Me.USI_08_03.Location = New System.Drawing.Point(677, 137)
        Me.USI_08_03.Name = "USI_08_03"
        Me.USI_08_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_03.TabIndex = 124
        Me.USI_08_03.Tag = ""
        Me.USI_08_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_03, "Right click to open the form")
        Me.USI_08_03.UseVisualStyleBackColor = True
        '
        'USI_08_06
        '
        Me.USI_08_06.Location = New System.Drawing.Point(677, 257)
        Me.USI_08_06.Name = "USI_08_06"
        Me.USI_08_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_06.TabIndex = 127
        Me.USI_08_06.Tag = ""
        Me.USI_08_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_06, "Right click to open the form")
        Me.USI_08_06.UseVisualStyleBackColor = True
        '
        'USI_08_02
        '
        Me.USI_08_02.Location = New System.Drawing.Point(677, 97)
        Me.USI_08_02.Name = "USI_08_02"
        Me.USI_08_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_02.TabIndex = 123
        Me.USI_08_02.Tag = ""
        Me.USI_08_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_02, "Right click to open the form")
        Me.USI_08_02.UseVisualStyleBackColor = True
        '
        'USI_08_08
        '
        Me.USI_08_08.Location = New System.Drawing.Point(677, 337)
        Me.USI_08_08.Name = "USI_08_08"
        Me.USI_08_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_08.TabIndex = 129
        Me.USI_08_08.Tag = ""
        Me.USI_08_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_08, "Right click to open the form")
        Me.USI_08_08.UseVisualStyleBackColor = True
        '
        'USI_08_04
        '
        Me.USI_08_04.Location = New System.Drawing.Point(677, 177)
        Me.USI_08_04.Name = "USI_08_04"
        Me.USI_08_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_04.TabIndex = 125
        Me.USI_08_04.Tag = ""
        Me.USI_08_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_04, "Right click to open the form")
        Me.USI_08_04.UseVisualStyleBackColor = True
        '
        'USI_08_05
        '
        Me.USI_08_05.Location = New System.Drawing.Point(677, 217)
        Me.USI_08_05.Name = "USI_08_05"
        Me.USI_08_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_05.TabIndex = 126
        Me.USI_08_05.Tag = ""
        Me.USI_08_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_05, "Right click to open the form")
        Me.USI_08_05.UseVisualStyleBackColor = True
        '
        'USI_08_01
        '
        Me.USI_08_01.Location = New System.Drawing.Point(677, 57)
        Me.USI_08_01.Name = "USI_08_01"
        Me.USI_08_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_08_01.TabIndex = 122
        Me.USI_08_01.Tag = ""
        Me.USI_08_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_08_01, "Right click to open the form")
        Me.USI_08_01.UseVisualStyleBackColor = True
        '
        'USI_07_07
        '
        Me.USI_07_07.Location = New System.Drawing.Point(581, 297)
        Me.USI_07_07.Name = "USI_07_07"
        Me.USI_07_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_07.TabIndex = 120
        Me.USI_07_07.Tag = ""
        Me.USI_07_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_07, "Right click to open the form")
        Me.USI_07_07.UseVisualStyleBackColor = True
        '
        'USI_07_03
        '
        Me.USI_07_03.Location = New System.Drawing.Point(581, 137)
        Me.USI_07_03.Name = "USI_07_03"
        Me.USI_07_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_03.TabIndex = 116
        Me.USI_07_03.Tag = ""
        Me.USI_07_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_03, "Right click to open the form")
        Me.USI_07_03.UseVisualStyleBackColor = True
        '
        'USI_07_06
        '
        Me.USI_07_06.Location = New System.Drawing.Point(581, 257)
        Me.USI_07_06.Name = "USI_07_06"
        Me.USI_07_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_06.TabIndex = 119
        Me.USI_07_06.Tag = ""
        Me.USI_07_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_06, "Right click to open the form")
        Me.USI_07_06.UseVisualStyleBackColor = True
        '
        'USI_07_02
        '
        Me.USI_07_02.Location = New System.Drawing.Point(581, 97)
        Me.USI_07_02.Name = "USI_07_02"
        Me.USI_07_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_02.TabIndex = 115
        Me.USI_07_02.Tag = ""
        Me.USI_07_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_02, "Right click to open the form")
        Me.USI_07_02.UseVisualStyleBackColor = True
        '
        'USI_07_08
        '
        Me.USI_07_08.Location = New System.Drawing.Point(581, 337)
        Me.USI_07_08.Name = "USI_07_08"
        Me.USI_07_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_08.TabIndex = 121
        Me.USI_07_08.Tag = ""
        Me.USI_07_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_08, "Right click to open the form")
        Me.USI_07_08.UseVisualStyleBackColor = True
        '
        'USI_07_04
        '
        Me.USI_07_04.Location = New System.Drawing.Point(581, 177)
        Me.USI_07_04.Name = "USI_07_04"
        Me.USI_07_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_04.TabIndex = 117
        Me.USI_07_04.Tag = ""
        Me.USI_07_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_04, "Right click to open the form")
        Me.USI_07_04.UseVisualStyleBackColor = True
        '
        'USI_07_05
        '
        Me.USI_07_05.Location = New System.Drawing.Point(581, 217)
        Me.USI_07_05.Name = "USI_07_05"
        Me.USI_07_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_05.TabIndex = 118
        Me.USI_07_05.Tag = ""
        Me.USI_07_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_05, "Right click to open the form")
        Me.USI_07_05.UseVisualStyleBackColor = True
        '
        'USI_07_01
        '
        Me.USI_07_01.Location = New System.Drawing.Point(581, 57)
        Me.USI_07_01.Name = "USI_07_01"
        Me.USI_07_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_07_01.TabIndex = 114
        Me.USI_07_01.Tag = ""
        Me.USI_07_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_07_01, "Right click to open the form")
        Me.USI_07_01.UseVisualStyleBackColor = True
        '
        'USI_11_01
        '
        Me.USI_11_01.Location = New System.Drawing.Point(965, 57)
        Me.USI_11_01.Name = "USI_11_01"
        Me.USI_11_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_11_01.TabIndex = 112
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_11_01, "Right click to open the form")
        Me.USI_11_01.UseVisualStyleBackColor = True
        '
        'btn_CompareExpectedUSIModuleConnection
        '
        Me.btn_CompareExpectedUSIModuleConnection.Enabled = False
        Me.btn_CompareExpectedUSIModuleConnection.Location = New System.Drawing.Point(10, 599)
        Me.btn_CompareExpectedUSIModuleConnection.Name = "btn_CompareExpectedUSIModuleConnection"
        Me.btn_CompareExpectedUSIModuleConnection.Size = New System.Drawing.Size(230, 35)
        Me.btn_CompareExpectedUSIModuleConnection.TabIndex = 111
        Me.btn_CompareExpectedUSIModuleConnection.Text = "Compare expected USI module connection"
        Me.btn_CompareExpectedUSIModuleConnection.UseVisualStyleBackColor = True
        '
        'chk_EnableUSIConnectionSetup
        '
        Me.chk_EnableUSIConnectionSetup.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnableUSIConnectionSetup.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnableUSIConnectionSetup.Location = New System.Drawing.Point(9, 383)
        Me.chk_EnableUSIConnectionSetup.Name = "chk_EnableUSIConnectionSetup"
        Me.chk_EnableUSIConnectionSetup.Size = New System.Drawing.Size(378, 35)
        Me.chk_EnableUSIConnectionSetup.TabIndex = 110
        Me.chk_EnableUSIConnectionSetup.Text = "Enable USI connection setup"
        Me.chk_EnableUSIConnectionSetup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip_USIConfiguration.SetToolTip(Me.chk_EnableUSIConnectionSetup, """Enables/Disables USI connection setup""")
        Me.chk_EnableUSIConnectionSetup.UseVisualStyleBackColor = True
        '
        'USI_06_07
        '
        Me.USI_06_07.Location = New System.Drawing.Point(485, 297)
        Me.USI_06_07.Name = "USI_06_07"
        Me.USI_06_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_07.TabIndex = 108
        Me.USI_06_07.Tag = ""
        Me.USI_06_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_07, "Right click to open the form")
        Me.USI_06_07.UseVisualStyleBackColor = True
        '
        'USI_05_07
        '
        Me.USI_05_07.Location = New System.Drawing.Point(389, 297)
        Me.USI_05_07.Name = "USI_05_07"
        Me.USI_05_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_07.TabIndex = 100
        Me.USI_05_07.Tag = ""
        Me.USI_05_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_07, "Right click to open the form")
        Me.USI_05_07.UseVisualStyleBackColor = True
        '
        'USI_04_07
        '
        Me.USI_04_07.Location = New System.Drawing.Point(293, 297)
        Me.USI_04_07.Name = "USI_04_07"
        Me.USI_04_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_07.TabIndex = 92
        Me.USI_04_07.Tag = ""
        Me.USI_04_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_07, "Right click to open the form")
        Me.USI_04_07.UseVisualStyleBackColor = True
        '
        'USI_03_07
        '
        Me.USI_03_07.Location = New System.Drawing.Point(197, 297)
        Me.USI_03_07.Name = "USI_03_07"
        Me.USI_03_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_07.TabIndex = 84
        Me.USI_03_07.Tag = ""
        Me.USI_03_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_07, "Right click to open the form")
        Me.USI_03_07.UseVisualStyleBackColor = True
        '
        'USI_02_07
        '
        Me.USI_02_07.Location = New System.Drawing.Point(101, 297)
        Me.USI_02_07.Name = "USI_02_07"
        Me.USI_02_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_07.TabIndex = 68
        Me.USI_02_07.Tag = ""
        Me.USI_02_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_07, "Right click to open the form")
        Me.USI_02_07.UseVisualStyleBackColor = True
        '
        'USI_01_07
        '
        Me.USI_01_07.Location = New System.Drawing.Point(5, 297)
        Me.USI_01_07.Name = "USI_01_07"
        Me.USI_01_07.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_07.TabIndex = 60
        Me.USI_01_07.Tag = ""
        Me.USI_01_07.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_07, "Right click to open the form")
        Me.USI_01_07.UseVisualStyleBackColor = True
        '
        'USI_06_03
        '
        Me.USI_06_03.Location = New System.Drawing.Point(485, 137)
        Me.USI_06_03.Name = "USI_06_03"
        Me.USI_06_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_03.TabIndex = 104
        Me.USI_06_03.Tag = ""
        Me.USI_06_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_03, "Right click to open the form")
        Me.USI_06_03.UseVisualStyleBackColor = True
        '
        'USI_05_03
        '
        Me.USI_05_03.Location = New System.Drawing.Point(389, 137)
        Me.USI_05_03.Name = "USI_05_03"
        Me.USI_05_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_03.TabIndex = 96
        Me.USI_05_03.Tag = ""
        Me.USI_05_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_03, "Right click to open the form")
        Me.USI_05_03.UseVisualStyleBackColor = True
        '
        'USI_04_03
        '
        Me.USI_04_03.Location = New System.Drawing.Point(293, 137)
        Me.USI_04_03.Name = "USI_04_03"
        Me.USI_04_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_03.TabIndex = 88
        Me.USI_04_03.Tag = ""
        Me.USI_04_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_03, "Right click to open the form")
        Me.USI_04_03.UseVisualStyleBackColor = True
        '
        'USI_03_03
        '
        Me.USI_03_03.Location = New System.Drawing.Point(197, 137)
        Me.USI_03_03.Name = "USI_03_03"
        Me.USI_03_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_03.TabIndex = 78
        Me.USI_03_03.Tag = ""
        Me.USI_03_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_03, "Right click to open the form")
        Me.USI_03_03.UseVisualStyleBackColor = True
        '
        'USI_02_03
        '
        Me.USI_02_03.Location = New System.Drawing.Point(101, 137)
        Me.USI_02_03.Name = "USI_02_03"
        Me.USI_02_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_03.TabIndex = 64
        Me.USI_02_03.Tag = ""
        Me.USI_02_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_03, "Right click to open the form")
        Me.USI_02_03.UseVisualStyleBackColor = True
        '
        'USI_01_03
        '
        Me.USI_01_03.Location = New System.Drawing.Point(6, 137)
        Me.USI_01_03.Name = "USI_01_03"
        Me.USI_01_03.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_03.TabIndex = 56
        Me.USI_01_03.Tag = ""
        Me.USI_01_03.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_03, "Right click to open the form")
        Me.USI_01_03.UseVisualStyleBackColor = True
        '
        'USI_06_06
        '
        Me.USI_06_06.Location = New System.Drawing.Point(485, 257)
        Me.USI_06_06.Name = "USI_06_06"
        Me.USI_06_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_06.TabIndex = 107
        Me.USI_06_06.Tag = ""
        Me.USI_06_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_06, "Right click to open the form")
        Me.USI_06_06.UseVisualStyleBackColor = True
        '
        'USI_05_06
        '
        Me.USI_05_06.Location = New System.Drawing.Point(389, 257)
        Me.USI_05_06.Name = "USI_05_06"
        Me.USI_05_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_06.TabIndex = 99
        Me.USI_05_06.Tag = ""
        Me.USI_05_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_06, "Right click to open the form")
        Me.USI_05_06.UseVisualStyleBackColor = True
        '
        'USI_04_06
        '
        Me.USI_04_06.Location = New System.Drawing.Point(293, 257)
        Me.USI_04_06.Name = "USI_04_06"
        Me.USI_04_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_06.TabIndex = 91
        Me.USI_04_06.Tag = ""
        Me.USI_04_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_06, "Right click to open the form")
        Me.USI_04_06.UseVisualStyleBackColor = True
        '
        'USI_03_06
        '
        Me.USI_03_06.Location = New System.Drawing.Point(197, 257)
        Me.USI_03_06.Name = "USI_03_06"
        Me.USI_03_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_06.TabIndex = 83
        Me.USI_03_06.Tag = ""
        Me.USI_03_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_06, "Right click to open the form")
        Me.USI_03_06.UseVisualStyleBackColor = True
        '
        'USI_02_06
        '
        Me.USI_02_06.Location = New System.Drawing.Point(101, 257)
        Me.USI_02_06.Name = "USI_02_06"
        Me.USI_02_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_06.TabIndex = 67
        Me.USI_02_06.Tag = ""
        Me.USI_02_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_06, "Right click to open the form")
        Me.USI_02_06.UseVisualStyleBackColor = True
        '
        'USI_01_06
        '
        Me.USI_01_06.Location = New System.Drawing.Point(5, 257)
        Me.USI_01_06.Name = "USI_01_06"
        Me.USI_01_06.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_06.TabIndex = 59
        Me.USI_01_06.Tag = ""
        Me.USI_01_06.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_06, "Right click to open the form")
        Me.USI_01_06.UseVisualStyleBackColor = True
        '
        'USI_06_02
        '
        Me.USI_06_02.Location = New System.Drawing.Point(485, 97)
        Me.USI_06_02.Name = "USI_06_02"
        Me.USI_06_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_02.TabIndex = 103
        Me.USI_06_02.Tag = ""
        Me.USI_06_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_02, "Right click to open the form")
        Me.USI_06_02.UseVisualStyleBackColor = True
        '
        'USI_05_02
        '
        Me.USI_05_02.Location = New System.Drawing.Point(389, 97)
        Me.USI_05_02.Name = "USI_05_02"
        Me.USI_05_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_02.TabIndex = 95
        Me.USI_05_02.Tag = ""
        Me.USI_05_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_02, "Right click to open the form")
        Me.USI_05_02.UseVisualStyleBackColor = True
        '
        'USI_04_02
        '
        Me.USI_04_02.Location = New System.Drawing.Point(293, 97)
        Me.USI_04_02.Name = "USI_04_02"
        Me.USI_04_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_02.TabIndex = 87
        Me.USI_04_02.Tag = ""
        Me.USI_04_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_02, "Right click to open the form")
        Me.USI_04_02.UseVisualStyleBackColor = True
        '
        'USI_03_02
        '
        Me.USI_03_02.Location = New System.Drawing.Point(197, 97)
        Me.USI_03_02.Name = "USI_03_02"
        Me.USI_03_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_02.TabIndex = 72
        Me.USI_03_02.Tag = ""
        Me.USI_03_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_02, "Right click to open the form")
        Me.USI_03_02.UseVisualStyleBackColor = True
        '
        'USI_02_02
        '
        Me.USI_02_02.Location = New System.Drawing.Point(101, 97)
        Me.USI_02_02.Name = "USI_02_02"
        Me.USI_02_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_02.TabIndex = 63
        Me.USI_02_02.Tag = ""
        Me.USI_02_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_02, "Right click to open the form")
        Me.USI_02_02.UseVisualStyleBackColor = True
        '
        'USI_01_02
        '
        Me.USI_01_02.Location = New System.Drawing.Point(5, 97)
        Me.USI_01_02.Name = "USI_01_02"
        Me.USI_01_02.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_02.TabIndex = 55
        Me.USI_01_02.Tag = ""
        Me.USI_01_02.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_02, "Right click to open the form")
        Me.USI_01_02.UseVisualStyleBackColor = True
        '
        'USI_06_08
        '
        Me.USI_06_08.Location = New System.Drawing.Point(485, 337)
        Me.USI_06_08.Name = "USI_06_08"
        Me.USI_06_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_08.TabIndex = 109
        Me.USI_06_08.Tag = ""
        Me.USI_06_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_08, "Right click to open the form")
        Me.USI_06_08.UseVisualStyleBackColor = True
        '
        'USI_05_08
        '
        Me.USI_05_08.Location = New System.Drawing.Point(389, 337)
        Me.USI_05_08.Name = "USI_05_08"
        Me.USI_05_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_08.TabIndex = 101
        Me.USI_05_08.Tag = ""
        Me.USI_05_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_08, "Right click to open the form")
        Me.USI_05_08.UseVisualStyleBackColor = True
        '
        'USI_04_08
        '
        Me.USI_04_08.Location = New System.Drawing.Point(293, 337)
        Me.USI_04_08.Name = "USI_04_08"
        Me.USI_04_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_08.TabIndex = 93
        Me.USI_04_08.Tag = ""
        Me.USI_04_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_08, "Right click to open the form")
        Me.USI_04_08.UseVisualStyleBackColor = True
        '
        'USI_03_08
        '
        Me.USI_03_08.Location = New System.Drawing.Point(197, 337)
        Me.USI_03_08.Name = "USI_03_08"
        Me.USI_03_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_08.TabIndex = 85
        Me.USI_03_08.Tag = ""
        Me.USI_03_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_08, "Right click to open the form")
        Me.USI_03_08.UseVisualStyleBackColor = True
        '
        'USI_02_08
        '
        Me.USI_02_08.Location = New System.Drawing.Point(101, 337)
        Me.USI_02_08.Name = "USI_02_08"
        Me.USI_02_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_08.TabIndex = 69
        Me.USI_02_08.Tag = ""
        Me.USI_02_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_08, "Right click to open the form")
        Me.USI_02_08.UseVisualStyleBackColor = True
        '
        'USI_01_08
        '
        Me.USI_01_08.Location = New System.Drawing.Point(5, 337)
        Me.USI_01_08.Name = "USI_01_08"
        Me.USI_01_08.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_08.TabIndex = 61
        Me.USI_01_08.Tag = ""
        Me.USI_01_08.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_08, "Right click to open the form")
        Me.USI_01_08.UseVisualStyleBackColor = True
        '
        'USI_06_04
        '
        Me.USI_06_04.Location = New System.Drawing.Point(485, 177)
        Me.USI_06_04.Name = "USI_06_04"
        Me.USI_06_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_04.TabIndex = 105
        Me.USI_06_04.Tag = ""
        Me.USI_06_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_04, "Right click to open the form")
        Me.USI_06_04.UseVisualStyleBackColor = True
        '
        'USI_05_04
        '
        Me.USI_05_04.Location = New System.Drawing.Point(389, 177)
        Me.USI_05_04.Name = "USI_05_04"
        Me.USI_05_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_04.TabIndex = 97
        Me.USI_05_04.Tag = ""
        Me.USI_05_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_04, "Right click to open the form")
        Me.USI_05_04.UseVisualStyleBackColor = True
        '
        'USI_04_04
        '
        Me.USI_04_04.Location = New System.Drawing.Point(293, 177)
        Me.USI_04_04.Name = "USI_04_04"
        Me.USI_04_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_04.TabIndex = 89
        Me.USI_04_04.Tag = ""
        Me.USI_04_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_04, "Right click to open the form")
        Me.USI_04_04.UseVisualStyleBackColor = True
        '
        'USI_03_04
        '
        Me.USI_03_04.Location = New System.Drawing.Point(197, 177)
        Me.USI_03_04.Name = "USI_03_04"
        Me.USI_03_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_04.TabIndex = 81
        Me.USI_03_04.Tag = ""
        Me.USI_03_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_04, "Right click to open the form")
        Me.USI_03_04.UseVisualStyleBackColor = True
        '
        'USI_02_04
        '
        Me.USI_02_04.Location = New System.Drawing.Point(101, 177)
        Me.USI_02_04.Name = "USI_02_04"
        Me.USI_02_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_04.TabIndex = 65
        Me.USI_02_04.Tag = ""
        Me.USI_02_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_04, "Right click to open the form")
        Me.USI_02_04.UseVisualStyleBackColor = True
        '
        'USI_01_04
        '
        Me.USI_01_04.Location = New System.Drawing.Point(5, 177)
        Me.USI_01_04.Name = "USI_01_04"
        Me.USI_01_04.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_04.TabIndex = 57
        Me.USI_01_04.Tag = ""
        Me.USI_01_04.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_04, "Right click to open the form")
        Me.USI_01_04.UseVisualStyleBackColor = True
        '
        'USI_06_05
        '
        Me.USI_06_05.Location = New System.Drawing.Point(485, 217)
        Me.USI_06_05.Name = "USI_06_05"
        Me.USI_06_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_05.TabIndex = 106
        Me.USI_06_05.Tag = ""
        Me.USI_06_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_05, "Right click to open the form")
        Me.USI_06_05.UseVisualStyleBackColor = True
        '
        'USI_05_05
        '
        Me.USI_05_05.Location = New System.Drawing.Point(389, 217)
        Me.USI_05_05.Name = "USI_05_05"
        Me.USI_05_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_05.TabIndex = 98
        Me.USI_05_05.Tag = ""
        Me.USI_05_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_05, "Right click to open the form")
        Me.USI_05_05.UseVisualStyleBackColor = True
        '
        'USI_04_05
        '
        Me.USI_04_05.Location = New System.Drawing.Point(293, 217)
        Me.USI_04_05.Name = "USI_04_05"
        Me.USI_04_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_05.TabIndex = 90
        Me.USI_04_05.Tag = ""
        Me.USI_04_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_05, "Right click to open the form")
        Me.USI_04_05.UseVisualStyleBackColor = True
        '
        'USI_03_05
        '
        Me.USI_03_05.Location = New System.Drawing.Point(197, 217)
        Me.USI_03_05.Name = "USI_03_05"
        Me.USI_03_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_05.TabIndex = 82
        Me.USI_03_05.Tag = ""
        Me.USI_03_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_05, "Right click to open the form")
        Me.USI_03_05.UseVisualStyleBackColor = True
        '
        'USI_02_05
        '
        Me.USI_02_05.Location = New System.Drawing.Point(101, 217)
        Me.USI_02_05.Name = "USI_02_05"
        Me.USI_02_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_05.TabIndex = 66
        Me.USI_02_05.Tag = ""
        Me.USI_02_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_05, "Right click to open the form")
        Me.USI_02_05.UseVisualStyleBackColor = True
        '
        'USI_01_05
        '
        Me.USI_01_05.Location = New System.Drawing.Point(5, 217)
        Me.USI_01_05.Name = "USI_01_05"
        Me.USI_01_05.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_05.TabIndex = 58
        Me.USI_01_05.Tag = ""
        Me.USI_01_05.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_05, "Right click to open the form")
        Me.USI_01_05.UseVisualStyleBackColor = True
        '
        'USI_06_01
        '
        Me.USI_06_01.BackColor = System.Drawing.Color.Transparent
        Me.USI_06_01.Location = New System.Drawing.Point(485, 57)
        Me.USI_06_01.Name = "USI_06_01"
        Me.USI_06_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_06_01.TabIndex = 102
        Me.USI_06_01.Tag = ""
        Me.USI_06_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_06_01, "Right click to open the form")
        Me.USI_06_01.UseVisualStyleBackColor = False
        '
        'USI_05_01
        '
        Me.USI_05_01.Location = New System.Drawing.Point(389, 57)
        Me.USI_05_01.Name = "USI_05_01"
        Me.USI_05_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_05_01.TabIndex = 94
        Me.USI_05_01.Tag = ""
        Me.USI_05_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_05_01, "Right click to open the form")
        Me.USI_05_01.UseVisualStyleBackColor = True
        '
        'USI_04_01
        '
        Me.USI_04_01.Location = New System.Drawing.Point(293, 57)
        Me.USI_04_01.Name = "USI_04_01"
        Me.USI_04_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_04_01.TabIndex = 86
        Me.USI_04_01.Tag = ""
        Me.USI_04_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_04_01, "Right click to open the form")
        Me.USI_04_01.UseVisualStyleBackColor = True
        '
        'USI_03_01
        '
        Me.USI_03_01.Location = New System.Drawing.Point(197, 57)
        Me.USI_03_01.Name = "USI_03_01"
        Me.USI_03_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_03_01.TabIndex = 70
        Me.USI_03_01.Tag = ""
        Me.USI_03_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_03_01, "Right click to open the form")
        Me.USI_03_01.UseVisualStyleBackColor = True
        '
        'USI_02_01
        '
        Me.USI_02_01.Location = New System.Drawing.Point(101, 57)
        Me.USI_02_01.Name = "USI_02_01"
        Me.USI_02_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_02_01.TabIndex = 62
        Me.USI_02_01.Tag = ""
        Me.USI_02_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_02_01, "Right click to open the form")
        Me.USI_02_01.UseVisualStyleBackColor = True
        '
        'USI_01_01
        '
        Me.USI_01_01.Location = New System.Drawing.Point(5, 57)
        Me.USI_01_01.Name = "USI_01_01"
        Me.USI_01_01.Size = New System.Drawing.Size(90, 35)
        Me.USI_01_01.TabIndex = 54
        Me.USI_01_01.Tag = ""
        Me.USI_01_01.Text = " "
        Me.ToolTip_USIConfiguration.SetToolTip(Me.USI_01_01, "Right click to open the form")
        Me.USI_01_01.UseVisualStyleBackColor = True
        '
        'USI_00_00
        '
        Me.USI_00_00.Location = New System.Drawing.Point(5, 7)
        Me.USI_00_00.Name = "USI_00_00"
        Me.USI_00_00.Size = New System.Drawing.Size(1050, 29)
        Me.USI_00_00.TabIndex = 53
        Me.USI_00_00.UseVisualStyleBackColor = True
        '
        'lbl_StylizedUSIConnectionLine01
        '
        Me.lbl_StylizedUSIConnectionLine01.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine01.Enabled = False
        Me.lbl_StylizedUSIConnectionLine01.Location = New System.Drawing.Point(49, 34)
        Me.lbl_StylizedUSIConnectionLine01.Name = "lbl_StylizedUSIConnectionLine01"
        Me.lbl_StylizedUSIConnectionLine01.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine01.TabIndex = 170
        '
        'lbl_StylizedUSIConnectionLine02
        '
        Me.lbl_StylizedUSIConnectionLine02.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine02.Enabled = False
        Me.lbl_StylizedUSIConnectionLine02.Location = New System.Drawing.Point(145, 34)
        Me.lbl_StylizedUSIConnectionLine02.Name = "lbl_StylizedUSIConnectionLine02"
        Me.lbl_StylizedUSIConnectionLine02.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine02.TabIndex = 171
        '
        'lbl_StylizedUSIConnectionLine11
        '
        Me.lbl_StylizedUSIConnectionLine11.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine11.Enabled = False
        Me.lbl_StylizedUSIConnectionLine11.Location = New System.Drawing.Point(1010, 34)
        Me.lbl_StylizedUSIConnectionLine11.Name = "lbl_StylizedUSIConnectionLine11"
        Me.lbl_StylizedUSIConnectionLine11.Size = New System.Drawing.Size(2, 32)
        Me.lbl_StylizedUSIConnectionLine11.TabIndex = 181
        '
        'lbl_StylizedUSIConnectionLine10
        '
        Me.lbl_StylizedUSIConnectionLine10.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine10.Enabled = False
        Me.lbl_StylizedUSIConnectionLine10.Location = New System.Drawing.Point(913, 34)
        Me.lbl_StylizedUSIConnectionLine10.Name = "lbl_StylizedUSIConnectionLine10"
        Me.lbl_StylizedUSIConnectionLine10.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine10.TabIndex = 180
        '
        'lbl_StylizedUSIConnectionLine09
        '
        Me.lbl_StylizedUSIConnectionLine09.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine09.Enabled = False
        Me.lbl_StylizedUSIConnectionLine09.Location = New System.Drawing.Point(817, 34)
        Me.lbl_StylizedUSIConnectionLine09.Name = "lbl_StylizedUSIConnectionLine09"
        Me.lbl_StylizedUSIConnectionLine09.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine09.TabIndex = 179
        '
        'lbl_StylizedUSIConnectionLine08
        '
        Me.lbl_StylizedUSIConnectionLine08.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine08.Enabled = False
        Me.lbl_StylizedUSIConnectionLine08.Location = New System.Drawing.Point(722, 34)
        Me.lbl_StylizedUSIConnectionLine08.Name = "lbl_StylizedUSIConnectionLine08"
        Me.lbl_StylizedUSIConnectionLine08.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine08.TabIndex = 178
        '
        'lbl_StylizedUSIConnectionLine07
        '
        Me.lbl_StylizedUSIConnectionLine07.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine07.Enabled = False
        Me.lbl_StylizedUSIConnectionLine07.Location = New System.Drawing.Point(626, 34)
        Me.lbl_StylizedUSIConnectionLine07.Name = "lbl_StylizedUSIConnectionLine07"
        Me.lbl_StylizedUSIConnectionLine07.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine07.TabIndex = 177
        '
        'lbl_StylizedUSIConnectionLine06
        '
        Me.lbl_StylizedUSIConnectionLine06.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine06.Enabled = False
        Me.lbl_StylizedUSIConnectionLine06.Location = New System.Drawing.Point(530, 34)
        Me.lbl_StylizedUSIConnectionLine06.Name = "lbl_StylizedUSIConnectionLine06"
        Me.lbl_StylizedUSIConnectionLine06.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine06.TabIndex = 176
        '
        'lbl_StylizedUSIConnectionLine05
        '
        Me.lbl_StylizedUSIConnectionLine05.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine05.Enabled = False
        Me.lbl_StylizedUSIConnectionLine05.Location = New System.Drawing.Point(433, 34)
        Me.lbl_StylizedUSIConnectionLine05.Name = "lbl_StylizedUSIConnectionLine05"
        Me.lbl_StylizedUSIConnectionLine05.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine05.TabIndex = 175
        '
        'lbl_StylizedUSIConnectionLine04
        '
        Me.lbl_StylizedUSIConnectionLine04.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine04.Enabled = False
        Me.lbl_StylizedUSIConnectionLine04.Location = New System.Drawing.Point(339, 34)
        Me.lbl_StylizedUSIConnectionLine04.Name = "lbl_StylizedUSIConnectionLine04"
        Me.lbl_StylizedUSIConnectionLine04.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine04.TabIndex = 174
        '
        'lbl_StylizedUSIConnectionLine03
        '
        Me.lbl_StylizedUSIConnectionLine03.BackColor = System.Drawing.Color.Black
        Me.lbl_StylizedUSIConnectionLine03.Enabled = False
        Me.lbl_StylizedUSIConnectionLine03.Location = New System.Drawing.Point(242, 34)
        Me.lbl_StylizedUSIConnectionLine03.Name = "lbl_StylizedUSIConnectionLine03"
        Me.lbl_StylizedUSIConnectionLine03.Size = New System.Drawing.Size(2, 320)
        Me.lbl_StylizedUSIConnectionLine03.TabIndex = 173
        '
        'tc_TabControl
        '
        Me.tc_TabControl.CausesValidation = False
        Me.tc_TabControl.Controls.Add(Me.tp_USIConnections)
        Me.tc_TabControl.Location = New System.Drawing.Point(12, 12)
        Me.tc_TabControl.Name = "tc_TabControl"
        Me.tc_TabControl.SelectedIndex = 0
        Me.tc_TabControl.Size = New System.Drawing.Size(1070, 670)
        Me.tc_TabControl.TabIndex = 0
        '
        'frm_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1095, 694)
        Me.Controls.Add(Me.tc_TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_Setup"
        Me.ShowInTaskbar = False
        Me.Text = "Setup"
        Me.tp_USIConnections.ResumeLayout(False)
        Me.tp_USIConnections.PerformLayout()
        Me.tc_TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
