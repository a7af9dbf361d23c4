Imports System
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports System.Math
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'MuxControlController1Adder2Mux1
        '
        Me.MuxControlController1Adder2Mux1.Location = New System.Drawing.Point(650, 157)
        Me.MuxControlController1Adder2Mux1.Name = "MuxControlController1Adder2Mux1"
        Me.MuxControlController1Adder2Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder2Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder2Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder2Mux1.piControlLargeWidth = 190
        Me.MuxControlController1Adder2Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder2Mux1.psControlName = "Multiplexer"
        Me.MuxControlController1Adder2Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder2Mux1.TabIndex = 213
        '
        'MuxControlController1Adder1Mux2
        '
        Me.MuxControlController1Adder1Mux2.Location = New System.Drawing.Point(650, 110)
        Me.MuxControlController1Adder1Mux2.Name = "MuxControlController1Adder1Mux2"
        Me.MuxControlController1Adder1Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder1Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder1Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder1Mux2.piControlLargeWidth = 190
        Me.MuxControlController1Adder1Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder1Mux2.psControlName = "Multiplexer"
        Me.MuxControlController1Adder1Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder1Mux2.TabIndex = 165
        '
        'MuxControlController1Adder1Mux1
        '
        Me.MuxControlController1Adder1Mux1.Location = New System.Drawing.Point(650, 74)
        Me.MuxControlController1Adder1Mux1.Name = "MuxControlController1Adder1Mux1"
        Me.MuxControlController1Adder1Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder1Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder1Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder1Mux1.piControlLargeWidth = 190
        Me.MuxControlController1Adder1Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder1Mux1.psControlName = "Multiplexer"
        Me.MuxControlController1Adder1Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder1Mux1.TabIndex = 164
        '
        'MuxControlController2Adder2Mux2
        '
        Me.MuxControlController2Adder2Mux2.Location = New System.Drawing.Point(650, 388)
        Me.MuxControlController2Adder2Mux2.Name = "MuxControlController2Adder2Mux2"
        Me.MuxControlController2Adder2Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder2Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder2Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder2Mux2.piControlLargeWidth = 190
        Me.MuxControlController2Adder2Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder2Mux2.psControlName = "Multiplexer"
        Me.MuxControlController2Adder2Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder2Mux2.TabIndex = 308
        '
        'MuxControlController2Adder2Mux1
        '
        Me.MuxControlController2Adder2Mux1.Location = New System.Drawing.Point(650, 349)
        Me.MuxControlController2Adder2Mux1.Name = "MuxControlController2Adder2Mux1"
        Me.MuxControlController2Adder2Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder2Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder2Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder2Mux1.piControlLargeWidth = 190
        Me.MuxControlController2Adder2Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder2Mux1.psControlName = "Multiplexer"
        Me.MuxControlController2Adder2Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder2Mux1.TabIndex = 307
        '
        'MuxControlController2Adder1Mux2
        '
        Me.MuxControlController2Adder1Mux2.Location = New System.Drawing.Point(650, 302)
        Me.MuxControlController2Adder1Mux2.Name = "MuxControlController2Adder1Mux2"
        Me.MuxControlController2Adder1Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder1Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder1Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder1Mux2.piControlLargeWidth = 190
        Me.MuxControlController2Adder1Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder1Mux2.psControlName = "Multiplexer"
        Me.MuxControlController2Adder1Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder1Mux2.TabIndex = 291
        '
        'MuxControlController2Adder1Mux1
        '
        Me.MuxControlController2Adder1Mux1.Location = New System.Drawing.Point(650, 266)
        Me.MuxControlController2Adder1Mux1.Name = "MuxControlController2Adder1Mux1"
        Me.MuxControlController2Adder1Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder1Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder1Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder1Mux1.piControlLargeWidth = 190
        Me.MuxControlController2Adder1Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder1Mux1.psControlName = "Multiplexer"
        Me.MuxControlController2Adder1Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder1Mux1.TabIndex = 290
        '
        'mux_ADCValAsSetVal_C1
        '
        Me.mux_ADCValAsSetVal_C1.Location = New System.Drawing.Point(3, 24)
        Me.mux_ADCValAsSetVal_C1.Name = "mux_ADCValAsSetVal_C1"
        Me.mux_ADCValAsSetVal_C1.pbExpandControlButtonVisible = False
        Me.mux_ADCValAsSetVal_C1.pbInvertedOutputCheckBoxVisible = False
        Me.mux_ADCValAsSetVal_C1.pbUserChangedControlSettings = False
        Me.mux_ADCValAsSetVal_C1.piControlLargeWidth = 190
        Me.mux_ADCValAsSetVal_C1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_ADCValAsSetVal_C1.psControlName = "ADC Val as SetVal"
        Me.mux_ADCValAsSetVal_C1.Size = New System.Drawing.Size(190, 25)
        Me.mux_ADCValAsSetVal_C1.TabIndex = 397
        '
        'mux_ADCValAsActVal_C1
        '
        Me.mux_ADCValAsActVal_C1.Location = New System.Drawing.Point(3, 97)
        Me.mux_ADCValAsActVal_C1.Name = "mux_ADCValAsActVal_C1"
        Me.mux_ADCValAsActVal_C1.pbExpandControlButtonVisible = False
        Me.mux_ADCValAsActVal_C1.pbInvertedOutputCheckBoxVisible = False
        Me.mux_ADCValAsActVal_C1.pbUserChangedControlSettings = False
        Me.mux_ADCValAsActVal_C1.piControlLargeWidth = 190
        Me.mux_ADCValAsActVal_C1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_ADCValAsActVal_C1.psControlName = "Multiplexer"
        Me.mux_ADCValAsActVal_C1.Size = New System.Drawing.Size(190, 25)
        Me.mux_ADCValAsActVal_C1.TabIndex = 398
        '
        'mux_ADCValAsSetVal_C2
        '
        Me.mux_ADCValAsSetVal_C2.Location = New System.Drawing.Point(3, 197)
        Me.mux_ADCValAsSetVal_C2.Name = "mux_ADCValAsSetVal_C2"
        Me.mux_ADCValAsSetVal_C2.pbExpandControlButtonVisible = False
        Me.mux_ADCValAsSetVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.mux_ADCValAsSetVal_C2.pbUserChangedControlSettings = False
        Me.mux_ADCValAsSetVal_C2.piControlLargeWidth = 190
        Me.mux_ADCValAsSetVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_ADCValAsSetVal_C2.psControlName = "Multiplexer"
        Me.mux_ADCValAsSetVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.mux_ADCValAsSetVal_C2.TabIndex = 403
        '
        'mux_ADCValAsActVal_C2
        '
        Me.mux_ADCValAsActVal_C2.Location = New System.Drawing.Point(3, 277)
        Me.mux_ADCValAsActVal_C2.Name = "mux_ADCValAsActVal_C2"
        Me.mux_ADCValAsActVal_C2.pbExpandControlButtonVisible = False
        Me.mux_ADCValAsActVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.mux_ADCValAsActVal_C2.pbUserChangedControlSettings = False
        Me.mux_ADCValAsActVal_C2.piControlLargeWidth = 190
        Me.mux_ADCValAsActVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_ADCValAsActVal_C2.psControlName = "Multiplexer"
        Me.mux_ADCValAsActVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.mux_ADCValAsActVal_C2.TabIndex = 405
        '
        'lbl_ADCValAsActValue_C1
        '
        Me.lbl_ADCValAsActValue_C1.AutoSize = True
        Me.lbl_ADCValAsActValue_C1.Location = New System.Drawing.Point(4, 83)
        Me.lbl_ADCValAsActValue_C1.Name = "lbl_ADCValAsActValue_C1"
        Me.lbl_ADCValAsActValue_C1.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsActValue_C1.TabIndex = 418
        Me.lbl_ADCValAsActValue_C1.Text = "ADCValAsActValue_C1"
        '
        'lbl_ADCValAsSetValue_C1
        '
        Me.lbl_ADCValAsSetValue_C1.AutoSize = True
        Me.lbl_ADCValAsSetValue_C1.Location = New System.Drawing.Point(4, 8)
        Me.lbl_ADCValAsSetValue_C1.Name = "lbl_ADCValAsSetValue_C1"
        Me.lbl_ADCValAsSetValue_C1.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsSetValue_C1.TabIndex = 417
        Me.lbl_ADCValAsSetValue_C1.Text = "ADCValAsSetValue_C1"
        '
        'lbl_ADCValAsActValue_C2
        '
        Me.lbl_ADCValAsActValue_C2.AutoSize = True
        Me.lbl_ADCValAsActValue_C2.Location = New System.Drawing.Point(4, 261)
        Me.lbl_ADCValAsActValue_C2.Name = "lbl_ADCValAsActValue_C2"
        Me.lbl_ADCValAsActValue_C2.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsActValue_C2.TabIndex = 416
        Me.lbl_ADCValAsActValue_C2.Text = "ADCValAsActValue_C2"
        '
        'lbl_ADCValAsSetValue_C2
        '
        Me.lbl_ADCValAsSetValue_C2.AutoSize = True
        Me.lbl_ADCValAsSetValue_C2.Location = New System.Drawing.Point(4, 178)
        Me.lbl_ADCValAsSetValue_C2.Name = "lbl_ADCValAsSetValue_C2"
        Me.lbl_ADCValAsSetValue_C2.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsSetValue_C2.TabIndex = 415
        Me.lbl_ADCValAsSetValue_C2.Text = "ADCValAsSetValue_C2"
        '
        'Label205
        '
        Me.Label205.BackColor = System.Drawing.Color.Black
        Me.Label205.Enabled = False
        Me.Label205.Location = New System.Drawing.Point(331, 247)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(2, 18)
        Me.Label205.TabIndex = 414
        Me.Label205.Text = "Label205"
        '
        'Label204
        '
        Me.Label204.BackColor = System.Drawing.Color.Black
        Me.Label204.Enabled = False
        Me.Label204.Location = New System.Drawing.Point(332, 288)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(2, 32)
        Me.Label204.TabIndex = 413
        Me.Label204.Text = "Label204"
        '
        'Label203
        '
        Me.Label203.BackColor = System.Drawing.Color.Black
        Me.Label203.Enabled = False
        Me.Label203.Location = New System.Drawing.Point(332, 105)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(2, 36)
        Me.Label203.TabIndex = 412
        Me.Label203.Text = "Label203"
        '
        'Label202
        '
        Me.Label202.BackColor = System.Drawing.Color.Black
        Me.Label202.Enabled = False
        Me.Label202.Location = New System.Drawing.Point(331, 67)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(2, 15)
        Me.Label202.TabIndex = 411
        Me.Label202.Text = "Label202"
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.Black
        Me.Label133.Enabled = False
        Me.Label133.Location = New System.Drawing.Point(211, 289)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(2, 22)
        Me.Label133.TabIndex = 410
        Me.Label133.Text = "Label133"
        '
        'Label201
        '
        Me.Label201.BackColor = System.Drawing.Color.Black
        Me.Label201.Enabled = False
        Me.Label201.Location = New System.Drawing.Point(211, 210)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(2, 22)
        Me.Label201.TabIndex = 409
        Me.Label201.Text = "Label201"
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.Black
        Me.Label132.Enabled = False
        Me.Label132.Location = New System.Drawing.Point(211, 111)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(2, 17)
        Me.Label132.TabIndex = 408
        Me.Label132.Text = "Label132"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(211, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 17)
        Me.Label12.TabIndex = 407
        Me.Label12.Text = "Label12"
        '
        'Label200
        '
        Me.Label200.BackColor = System.Drawing.Color.Black
        Me.Label200.Enabled = False
        Me.Label200.Location = New System.Drawing.Point(189, 289)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(23, 2)
        Me.Label200.TabIndex = 406
        Me.Label200.Text = "Label200"
        '
        'Label199
        '
        Me.Label199.BackColor = System.Drawing.Color.Black
        Me.Label199.Enabled = False
        Me.Label199.Location = New System.Drawing.Point(189, 209)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(23, 2)
        Me.Label199.TabIndex = 404
        Me.Label199.Text = "Label199"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(189, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 2)
        Me.Label13.TabIndex = 402
        Me.Label13.Text = "Label13"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(189, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 2)
        Me.Label11.TabIndex = 401
        Me.Label11.Text = "Label11"
        '
        'Label197
        '
        Me.Label197.BackColor = System.Drawing.Color.Black
        Me.Label197.Enabled = False
        Me.Label197.Location = New System.Drawing.Point(235, 65)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(98, 2)
        Me.Label197.TabIndex = 400
        Me.Label197.Text = "Label197"
        '
        'Label151
        '
        Me.Label151.BackColor = System.Drawing.Color.Black
        Me.Label151.Enabled = False
        Me.Label151.Location = New System.Drawing.Point(610, 279)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(40, 2)
        Me.Label151.TabIndex = 399
        Me.Label151.Text = "Label151"
        '
        'Label190
        '
        Me.Label190.BackColor = System.Drawing.Color.Black
        Me.Label190.Enabled = False
        Me.Label190.Location = New System.Drawing.Point(986, 237)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(2, 101)
        Me.Label190.TabIndex = 396
        Me.Label190.Text = "Label190"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(540, 537)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(103, 44)
        Me.chk_ControllerLiveView.TabIndex = 393
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'btn_Controller_2_Adder_Out
        '
        Me.btn_Controller_2_Adder_Out.Enabled = False
        Me.btn_Controller_2_Adder_Out.Location = New System.Drawing.Point(956, 178)
        Me.btn_Controller_2_Adder_Out.Name = "btn_Controller_2_Adder_Out"
        Me.btn_Controller_2_Adder_Out.Size = New System.Drawing.Size(130, 25)
        Me.btn_Controller_2_Adder_Out.TabIndex = 392
        Me.btn_Controller_2_Adder_Out.Text = "Controller 1 Adder 2 Out"
        Me.btn_Controller_2_Adder_Out.UseVisualStyleBackColor = True
        '
        'btn_Controller_1_Adder_Out
        '
        Me.btn_Controller_1_Adder_Out.Enabled = False
        Me.btn_Controller_1_Adder_Out.Location = New System.Drawing.Point(956, 94)
        Me.btn_Controller_1_Adder_Out.Name = "btn_Controller_1_Adder_Out"
        Me.btn_Controller_1_Adder_Out.Size = New System.Drawing.Size(130, 25)
        Me.btn_Controller_1_Adder_Out.TabIndex = 391
        Me.btn_Controller_1_Adder_Out.Text = "Controller 1 Adder 1 Out"
        Me.btn_Controller_1_Adder_Out.UseVisualStyleBackColor = True
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.Black
        Me.Label119.Enabled = False
        Me.Label119.Location = New System.Drawing.Point(787, 388)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(2, 12)
        Me.Label119.TabIndex = 318
        Me.Label119.Text = "Label119"
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Black
        Me.Label120.Enabled = False
        Me.Label120.Location = New System.Drawing.Point(778, 398)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(10, 2)
        Me.Label120.TabIndex = 317
        Me.Label120.Text = "Label120"
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.Black
        Me.Label121.Enabled = False
        Me.Label121.Location = New System.Drawing.Point(787, 386)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(20, 2)
        Me.Label121.TabIndex = 316
        Me.Label121.Text = "Label121"
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Black
        Me.Label122.Enabled = False
        Me.Label122.Location = New System.Drawing.Point(779, 361)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(10, 2)
        Me.Label122.TabIndex = 315
        Me.Label122.Text = "Label122"
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.Black
        Me.Label124.Enabled = False
        Me.Label124.Location = New System.Drawing.Point(787, 363)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(2, 17)
        Me.Label124.TabIndex = 314
        Me.Label124.Text = "Label124"
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.Black
        Me.Label125.Enabled = False
        Me.Label125.Location = New System.Drawing.Point(787, 378)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(20, 2)
        Me.Label125.TabIndex = 313
        Me.Label125.Text = "Label125"
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.Black
        Me.Label126.Enabled = False
        Me.Label126.Location = New System.Drawing.Point(626, 277)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(6, 6)
        Me.Label126.TabIndex = 312
        Me.Label126.Text = "Label126"
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.Black
        Me.Label127.Enabled = False
        Me.Label127.Location = New System.Drawing.Point(628, 361)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(23, 2)
        Me.Label127.TabIndex = 311
        Me.Label127.Text = "Label127"
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.Black
        Me.Label128.Enabled = False
        Me.Label128.Location = New System.Drawing.Point(936, 191)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(20, 2)
        Me.Label128.TabIndex = 310
        Me.Label128.Text = "Label128"
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.Black
        Me.Label129.Enabled = False
        Me.Label129.Location = New System.Drawing.Point(787, 304)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(2, 12)
        Me.Label129.TabIndex = 306
        Me.Label129.Text = "Label129"
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.Black
        Me.Label130.Enabled = False
        Me.Label130.Location = New System.Drawing.Point(235, 245)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(98, 2)
        Me.Label130.TabIndex = 305
        Me.Label130.Text = "Label130"
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.Black
        Me.Label131.Enabled = False
        Me.Label131.Location = New System.Drawing.Point(628, 281)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(2, 82)
        Me.Label131.TabIndex = 304
        Me.Label131.Text = "Label12"
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.Black
        Me.Label134.Enabled = False
        Me.Label134.Location = New System.Drawing.Point(936, 106)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(20, 2)
        Me.Label134.TabIndex = 299
        Me.Label134.Text = "Label134"
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.Black
        Me.Label135.Enabled = False
        Me.Label135.Location = New System.Drawing.Point(778, 314)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(10, 2)
        Me.Label135.TabIndex = 298
        Me.Label135.Text = "Label135"
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.Black
        Me.Label136.Enabled = False
        Me.Label136.Location = New System.Drawing.Point(787, 302)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(20, 2)
        Me.Label136.TabIndex = 297
        Me.Label136.Text = "Label136"
        '
        'Label146
        '
        Me.Label146.BackColor = System.Drawing.Color.Black
        Me.Label146.Enabled = False
        Me.Label146.Location = New System.Drawing.Point(779, 277)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(10, 2)
        Me.Label146.TabIndex = 296
        Me.Label146.Text = "Label146"
        '
        'Label147
        '
        Me.Label147.BackColor = System.Drawing.Color.Black
        Me.Label147.Enabled = False
        Me.Label147.Location = New System.Drawing.Point(787, 279)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(2, 17)
        Me.Label147.TabIndex = 295
        Me.Label147.Text = "Label147"
        '
        'Label148
        '
        Me.Label148.BackColor = System.Drawing.Color.Black
        Me.Label148.Enabled = False
        Me.Label148.Location = New System.Drawing.Point(787, 294)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(20, 2)
        Me.Label148.TabIndex = 294
        Me.Label148.Text = "Label148"
        '
        'Label149
        '
        Me.Label149.BackColor = System.Drawing.Color.Black
        Me.Label149.Enabled = False
        Me.Label149.Location = New System.Drawing.Point(421, 279)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(17, 2)
        Me.Label149.TabIndex = 289
        Me.Label149.Text = "Label149"
        '
        'Label150
        '
        Me.Label150.BackColor = System.Drawing.Color.Black
        Me.Label150.Enabled = False
        Me.Label150.Location = New System.Drawing.Point(236, 320)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(98, 2)
        Me.Label150.TabIndex = 288
        Me.Label150.Text = "Label150"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(787, 196)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(2, 12)
        Me.Label18.TabIndex = 285
        Me.Label18.Text = "Label18"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(778, 207)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 2)
        Me.Label21.TabIndex = 284
        Me.Label21.Text = "Label21"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Black
        Me.Label26.Enabled = False
        Me.Label26.Location = New System.Drawing.Point(787, 194)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 2)
        Me.Label26.TabIndex = 283
        Me.Label26.Text = "Label26"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Black
        Me.Label30.Enabled = False
        Me.Label30.Location = New System.Drawing.Point(779, 169)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 2)
        Me.Label30.TabIndex = 282
        Me.Label30.Text = "Label30"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(787, 171)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(2, 17)
        Me.Label31.TabIndex = 281
        Me.Label31.Text = "Label31"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(787, 186)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(20, 2)
        Me.Label36.TabIndex = 280
        Me.Label36.Text = "Label36"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(646, 462)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(14, 13)
        Me.Label118.TabIndex = 279
        Me.Label118.Text = "V"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(646, 487)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(14, 13)
        Me.Label117.TabIndex = 278
        Me.Label117.Text = "V"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(646, 512)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(14, 13)
        Me.Label116.TabIndex = 277
        Me.Label116.Text = "V"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(646, 438)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(14, 13)
        Me.Label115.TabIndex = 276
        Me.Label115.Text = "V"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(508, 512)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(29, 13)
        Me.Label114.TabIndex = 275
        Me.Label114.Text = "Sec."
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(508, 487)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(29, 13)
        Me.Label113.TabIndex = 274
        Me.Label113.Text = "Sec."
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(508, 463)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(29, 13)
        Me.Label112.TabIndex = 273
        Me.Label112.Text = "Sec."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(508, 439)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(29, 13)
        Me.Label110.TabIndex = 272
        Me.Label110.Text = "Sec."
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(254, 511)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(133, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 271
        Me.lbl_BlockingTimeForReclosing.Text = "BlockingTimeForReclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(255, 487)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(184, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 270
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "BlockingTimeBeforeControllerEnables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(254, 439)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(176, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 269
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "ChargingTimeForTheCapacitorBank"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(1136, 180)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(2, 31)
        Me.Label44.TabIndex = 255
        Me.Label44.Text = "Label44"
        '
        'chk_SourceThreePhaseSync
        '
        Me.chk_SourceThreePhaseSync.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_SourceThreePhaseSync.Location = New System.Drawing.Point(1102, 146)
        Me.chk_SourceThreePhaseSync.Name = "chk_SourceThreePhaseSync"
        Me.chk_SourceThreePhaseSync.Size = New System.Drawing.Size(128, 36)
        Me.chk_SourceThreePhaseSync.TabIndex = 254
        Me.chk_SourceThreePhaseSync.Text = "External Three-Phase-Sync"
        Me.chk_SourceThreePhaseSync.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_SourceThreePhaseSync.UseVisualStyleBackColor = True
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(446, 508)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 252
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(446, 484)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 251
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(446, 436)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 249
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_WaitTime2Value
        '
        Me.tbo_WaitTime2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_WaitTime2Value.Location = New System.Drawing.Point(446, 460)
        Me.tbo_WaitTime2Value.Name = "tbo_WaitTime2Value"
        Me.tbo_WaitTime2Value.Size = New System.Drawing.Size(62, 20)
        Me.tbo_WaitTime2Value.TabIndex = 250
        Me.tbo_WaitTime2Value.Text = "0"
        Me.tbo_WaitTime2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteParametersIntoRAM
        '
        Me.btn_WriteParametersIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteParametersIntoRAM.Location = New System.Drawing.Point(681, 537)
        Me.btn_WriteParametersIntoRAM.Name = "btn_WriteParametersIntoRAM"
        Me.btn_WriteParametersIntoRAM.Size = New System.Drawing.Size(166, 44)
        Me.btn_WriteParametersIntoRAM.TabIndex = 248
        Me.btn_WriteParametersIntoRAM.Text = "Write parameter to RAM"
        Me.btn_WriteParametersIntoRAM.UseVisualStyleBackColor = True
        '
        'btn_ControllerConfiguration_SendSetValueD
        '
        Me.btn_ControllerConfiguration_SendSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueD.Location = New System.Drawing.Point(681, 507)
        Me.btn_ControllerConfiguration_SendSetValueD.Name = "btn_ControllerConfiguration_SendSetValueD"
        Me.btn_ControllerConfiguration_SendSetValueD.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueD.TabIndex = 242
        Me.btn_ControllerConfiguration_SendSetValueD.Text = "Setvalue D"
        Me.btn_ControllerConfiguration_SendSetValueD.UseVisualStyleBackColor = True
        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(540, 507)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueD.TabIndex = 241
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_ControllerConfiguration_SendSetValueC
        '
        Me.btn_ControllerConfiguration_SendSetValueC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueC.Location = New System.Drawing.Point(681, 482)
        Me.btn_ControllerConfiguration_SendSetValueC.Name = "btn_ControllerConfiguration_SendSetValueC"
        Me.btn_ControllerConfiguration_SendSetValueC.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueC.TabIndex = 240
        Me.btn_ControllerConfiguration_SendSetValueC.Text = "Setvalue C"
        Me.btn_ControllerConfiguration_SendSetValueC.UseVisualStyleBackColor = True
        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(540, 483)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueC.TabIndex = 239
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_ControllerConfiguration_SendSetValueB
        '
        Me.btn_ControllerConfiguration_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueB.Location = New System.Drawing.Point(681, 458)
        Me.btn_ControllerConfiguration_SendSetValueB.Name = "btn_ControllerConfiguration_SendSetValueB"
        Me.btn_ControllerConfiguration_SendSetValueB.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueB.TabIndex = 238
        Me.btn_ControllerConfiguration_SendSetValueB.Text = "Setvalue B"
        Me.btn_ControllerConfiguration_SendSetValueB.UseVisualStyleBackColor = True
        '
        'btn_ControllerConfiguration_SendSetValueA
        '
        Me.btn_ControllerConfiguration_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueA.Location = New System.Drawing.Point(681, 435)
        Me.btn_ControllerConfiguration_SendSetValueA.Name = "btn_ControllerConfiguration_SendSetValueA"
        Me.btn_ControllerConfiguration_SendSetValueA.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueA.TabIndex = 236
        Me.btn_ControllerConfiguration_SendSetValueA.Text = "Setvalue A"
        Me.btn_ControllerConfiguration_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(540, 435)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 235
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(540, 459)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 237
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(963, 228)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(2, 156)
        Me.Label43.TabIndex = 229
        Me.Label43.Text = "Label43"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(964, 227)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(10, 2)
        Me.Label42.TabIndex = 228
        Me.Label42.Text = "Label42"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(954, 218)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 2)
        Me.Label41.TabIndex = 227
        Me.Label41.Text = "Label41"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(954, 220)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(2, 80)
        Me.Label40.TabIndex = 226
        Me.Label40.Text = "Label40"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(626, 85)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(6, 6)
        Me.Label39.TabIndex = 224
        Me.Label39.Text = "Label39"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(628, 169)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 2)
        Me.Label20.TabIndex = 223
        Me.Label20.Text = "Label20"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(936, 383)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 2)
        Me.Label19.TabIndex = 221
        Me.Label19.Text = "Label19"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(787, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(2, 12)
        Me.Label17.TabIndex = 212
        Me.Label17.Text = "Label17"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(628, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(2, 82)
        Me.Label14.TabIndex = 207
        Me.Label14.Text = "Label12"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(936, 299)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 2)
        Me.Label38.TabIndex = 186
        Me.Label38.Text = "Label38"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(778, 122)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 2)
        Me.Label35.TabIndex = 184
        Me.Label35.Text = "Label35"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(787, 110)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 2)
        Me.Label37.TabIndex = 182
        Me.Label37.Text = "Label37"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(779, 85)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 2)
        Me.Label32.TabIndex = 181
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(787, 87)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 17)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(787, 102)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 2)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Label34"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(422, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 2)
        Me.Label15.TabIndex = 151
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(235, 140)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 2)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Label16"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(611, 87)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 2)
        Me.Label63.TabIndex = 166
        Me.Label63.Text = "Label63"
        '
        'chk_ExtBoardD14Mode
        '
        Me.chk_ExtBoardD14Mode.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ExtBoardD14Mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chk_ExtBoardD14Mode.Location = New System.Drawing.Point(980, 512)
        Me.chk_ExtBoardD14Mode.Name = "chk_ExtBoardD14Mode"
        Me.chk_ExtBoardD14Mode.Size = New System.Drawing.Size(204, 25)
        Me.chk_ExtBoardD14Mode.TabIndex = 395
        Me.chk_ExtBoardD14Mode.Text = "Ext.Board D14 defined as TriplineOK"
        Me.chk_ExtBoardD14Mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ExtBoardD14Mode.UseVisualStyleBackColor = False
        '
        'StaticConverterControl1
        '
        Me.StaticConverterControl1.Location = New System.Drawing.Point(973, 212)
        Me.StaticConverterControl1.Name = "StaticConverterControl1"
        Me.StaticConverterControl1.pbSyncEdgeMux = False
        Me.StaticConverterControl1.pbUserChangedControlSettings = False
        Me.StaticConverterControl1.pdControllerBlockValue = 0.0R
        Me.StaticConverterControl1.pdMaxVoltValue = 11.0R
        Me.StaticConverterControl1.pdMinVoltValue = -11.0R
        Me.StaticConverterControl1.pdRearEndpos = 0.0R
        Me.StaticConverterControl1.plGlobal_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plGlobal_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plGlobal_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL1_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL1_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL2_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL2_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL3_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL3_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.psControllerBlockValueLabelText = "Blockvalue"
        Me.StaticConverterControl1.psControlName = Nothing
        Me.StaticConverterControl1.psRearEndposLabelText = "Rear endpos"
        Me.StaticConverterControl1.Size = New System.Drawing.Size(200, 25)
        Me.StaticConverterControl1.TabIndex = 225
        '
        'Adder2Controller2Control
        '
        Me.Adder2Controller2Control.Location = New System.Drawing.Point(807, 371)
        Me.Adder2Controller2Control.Name = "Adder2Controller2Control"
        Me.Adder2Controller2Control.pbUserChangedControlSettings = False
        Me.Adder2Controller2Control.pdMaxVoltValue = 11.0R
        Me.Adder2Controller2Control.pdMinVoltValue = -11.0R
        Me.Adder2Controller2Control.pdUoMaxValue = 0.0R
        Me.Adder2Controller2Control.pdUoMinValue = 0.0R
        Me.Adder2Controller2Control.psControlName = "Adder"
        Me.Adder2Controller2Control.psMaxValueLabelText = "Max. value"
        Me.Adder2Controller2Control.psMinValueLabelText = "Min. value"
        Me.Adder2Controller2Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder2Controller2Control.TabIndex = 309
        '
        'Adder1Controller2Control
        '
        Me.Adder1Controller2Control.Location = New System.Drawing.Point(807, 286)
        Me.Adder1Controller2Control.Name = "Adder1Controller2Control"
        Me.Adder1Controller2Control.pbUserChangedControlSettings = False
        Me.Adder1Controller2Control.pdMaxVoltValue = 11.0R
        Me.Adder1Controller2Control.pdMinVoltValue = -11.0R
        Me.Adder1Controller2Control.pdUoMaxValue = 0.0R
        Me.Adder1Controller2Control.pdUoMinValue = 0.0R
        Me.Adder1Controller2Control.psControlName = "Adder"
        Me.Adder1Controller2Control.psMaxValueLabelText = "Max. value"
        Me.Adder1Controller2Control.psMinValueLabelText = "Min. value"
        Me.Adder1Controller2Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder1Controller2Control.TabIndex = 293
        '
        'Adder2Controller1Control
        '
        Me.Adder2Controller1Control.Location = New System.Drawing.Point(807, 179)
        Me.Adder2Controller1Control.Name = "Adder2Controller1Control"
        Me.Adder2Controller1Control.pbUserChangedControlSettings = False
        Me.Adder2Controller1Control.pdMaxVoltValue = 11.0R
        Me.Adder2Controller1Control.pdMinVoltValue = -11.0R
        Me.Adder2Controller1Control.pdUoMaxValue = 0.0R
        Me.Adder2Controller1Control.pdUoMinValue = 0.0R
        Me.Adder2Controller1Control.psControlName = "Adder"
        Me.Adder2Controller1Control.psMaxValueLabelText = "Max. value"
        Me.Adder2Controller1Control.psMinValueLabelText = "Min. value"
        Me.Adder2Controller1Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder2Controller1Control.TabIndex = 215
        '
        'Adder1Controller1Control
        '
        Me.Adder1Controller1Control.Location = New System.Drawing.Point(807, 94)
        Me.Adder1Controller1Control.Name = "Adder1Controller1Control"
        Me.Adder1Controller1Control.pbUserChangedControlSettings = False
        Me.Adder1Controller1Control.pdMaxVoltValue = 11.0R
        Me.Adder1Controller1Control.pdMinVoltValue = -11.0R
        Me.Adder1Controller1Control.pdUoMaxValue = 0.0R
        Me.Adder1Controller1Control.pdUoMinValue = 0.0R
        Me.Adder1Controller1Control.psControlName = "Adder"
        Me.Adder1Controller1Control.psMaxValueLabelText = "Max. value"
        Me.Adder1Controller1Control.psMinValueLabelText = "Min. value"
        Me.Adder1Controller1Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder1Controller1Control.TabIndex = 178
        '
        'DifferenceMultiplierController2
        '
        Me.DifferenceMultiplierController2.Location = New System.Drawing.Point(303, 265)
        Me.DifferenceMultiplierController2.Name = "DifferenceMultiplierController2"
        Me.DifferenceMultiplierController2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController2.psControlName = "Multiplier"
        Me.DifferenceMultiplierController2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController2.TabIndex = 286
        '
        'PiController2Control
        '
        Me.PiController2Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController2Control.Location = New System.Drawing.Point(439, 213)
        Me.PiController2Control.Name = "PiController2Control"
        Me.PiController2Control.pbCoeffSelectorImplemented = True
        Me.PiController2Control.pbIPartDisableComparatorActive = True
        Me.PiController2Control.pbP2PartComparatorActive = True
        Me.PiController2Control.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController2Control.pbStaticValueOutActive = True
        Me.PiController2Control.pbStaticValueOutComparatorEnable = True
        Me.PiController2Control.pbUserChangedControlSettings = False
        Me.PiController2Control.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController2Control.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController2Control.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController2Control.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController2Control.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController2Control.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController2Control.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController2Control.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController2Control.pdMaxVoltValue = 11.0R
        Me.PiController2Control.pdMinVoltValue = -11.0R
        Me.PiController2Control.pdUoMaxValue = 10.0R
        Me.PiController2Control.pdUoMinValue = -10.0R
        Me.PiController2Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController2Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController2Control.psControlName = Nothing
        Me.PiController2Control.Size = New System.Drawing.Size(170, 140)
        Me.PiController2Control.TabIndex = 301
        '
        'TimingVoltageControl
        '
        Me.TimingVoltageControl.Location = New System.Drawing.Point(973, 337)
        Me.TimingVoltageControl.Name = "TimingVoltageControl"
        Me.TimingVoltageControl.pbDisplayValue = False
        Me.TimingVoltageControl.pbUserChangedControlSettings = False
        Me.TimingVoltageControl.pdExternalValue = 0.0R
        Me.TimingVoltageControl.pdUoMaxValue = 11.0R
        Me.TimingVoltageControl.pdUoMinValue = -11.0R
        Me.TimingVoltageControl.psControlName = "Timing Voltage"
        Me.TimingVoltageControl.Size = New System.Drawing.Size(120, 25)
        Me.TimingVoltageControl.TabIndex = 201
        '
        'DifferenceMultiplierController1
        '
        Me.DifferenceMultiplierController1.Location = New System.Drawing.Point(303, 82)
        Me.DifferenceMultiplierController1.Name = "DifferenceMultiplierController1"
        Me.DifferenceMultiplierController1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController1.psControlName = "Multiplier"
        Me.DifferenceMultiplierController1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController1.TabIndex = 139
        '
        'PiController1Control
        '
        Me.PiController1Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController1Control.Location = New System.Drawing.Point(440, 15)
        Me.PiController1Control.Name = "PiController1Control"
        Me.PiController1Control.pbCoeffSelectorImplemented = True
        Me.PiController1Control.pbIPartDisableComparatorActive = True
        Me.PiController1Control.pbP2PartComparatorActive = True
        Me.PiController1Control.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController1Control.pbStaticValueOutActive = True
        Me.PiController1Control.pbStaticValueOutComparatorEnable = True
        Me.PiController1Control.pbUserChangedControlSettings = False
        Me.PiController1Control.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController1Control.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController1Control.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController1Control.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController1Control.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController1Control.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController1Control.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController1Control.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController1Control.pdMaxVoltValue = 11.0R
        Me.PiController1Control.pdMinVoltValue = -11.0R
        Me.PiController1Control.pdUoMaxValue = 10.0R
        Me.PiController1Control.pdUoMinValue = -10.0R
        Me.PiController1Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController1Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController1Control.psControlName = Nothing
        Me.PiController1Control.Size = New System.Drawing.Size(170, 140)
        Me.PiController1Control.TabIndex = 204
        '
        'TabHighspeedConfiguartion
        '
        Me.TabHighspeedConfiguartion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_WrHS_Param)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label196)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label195)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_DefineHS_DummyModuleUSI2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label144)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label145)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label172)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label173)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label58)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label143)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label111)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label108)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label109)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label191)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label192)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label219)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label107)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label106)

    End Sub


End Class
End Namespace
