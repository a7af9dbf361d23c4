Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_MFUUSIHighSpeedConfiguration
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6 = New System.Windows.Forms.Label()
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5 = New System.Windows.Forms.Label()
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4 = New System.Windows.Forms.Label()
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3 = New System.Windows.Forms.Label()
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2 = New System.Windows.Forms.Label()
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_Receive_Sub = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_Receive = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl10 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl09 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl08 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl07 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl06 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl05 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl04 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl03 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl02 = New System.Windows.Forms.Label()
        Me.lbl_USIToSystemMuxControl01 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI10 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI09 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI08 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI07 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI06 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI05 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI04 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI03 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI02 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_USI01 = New System.Windows.Forms.Label()
        Me.lbl_USI_H_C_Transmit = New System.Windows.Forms.Label()
        Me.USIWordSelectorMuxControl6 = New ACU_Controls.MuxControl()
        Me.USIWordSelectorMuxControl5 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl10 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl09 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl08 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl07 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl06 = New ACU_Controls.MuxControl()
        Me.USIWordSelectorMuxControl4 = New ACU_Controls.MuxControl()
        Me.USIWordSelectorMuxControl2 = New ACU_Controls.MuxControl()
        Me.USIWordSelectorMuxControl3 = New ACU_Controls.MuxControl()
        Me.USIWordSelectorMuxControl1 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl05 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl04 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl03 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl02 = New ACU_Controls.MuxControl()
        Me.USIToSystemMuxControl01 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl10 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl09 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl08 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl07 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl06 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl05 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl04 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl03 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl02 = New ACU_Controls.MuxControl()
        Me.DataToUSIMuxControl01 = New ACU_Controls.MuxControl()
        Me.lbl_USIHighSpeedMFU2USI = New System.Windows.Forms.Label()
        Me.lbl_USIHighSpeedUSI2MFU = New System.Windows.Forms.Label()
        Me.btn_WriteUSIHighSpeedConfiguration = New System.Windows.Forms.Button()
        Me.lbl_USIWordSelectorMuxControlx = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6
        '
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6.BackColor = System.Drawing.Color.Black
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6.Enabled = False
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6.Location = New System.Drawing.Point(772, 349)
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6.Name = "lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6"
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6.Size = New System.Drawing.Size(24, 2)
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6.TabIndex = 624
        Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6.Text = "Label185"
        '
        'lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5
        '
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5.BackColor = System.Drawing.Color.Black
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5.Enabled = False
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5.Location = New System.Drawing.Point(772, 318)
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5.Name = "lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5"
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5.Size = New System.Drawing.Size(24, 2)
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5.TabIndex = 623
        Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5.Text = "Label186"
        '
        'lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4
        '
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.BackColor = System.Drawing.Color.Black
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Enabled = False
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Location = New System.Drawing.Point(772, 288)
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Name = "lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4"
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Size = New System.Drawing.Size(24, 2)
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.TabIndex = 620
        Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Text = "Label184"
        '
        'lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3
        '
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.BackColor = System.Drawing.Color.Black
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Enabled = False
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Location = New System.Drawing.Point(772, 257)
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Name = "lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3"
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Size = New System.Drawing.Size(24, 2)
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.TabIndex = 619
        Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Text = "Label183"
        '
        'lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2
        '
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2.BackColor = System.Drawing.Color.Black
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2.Enabled = False
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2.Location = New System.Drawing.Point(772, 226)
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2.Name = "lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2"
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2.Size = New System.Drawing.Size(24, 2)
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2.TabIndex = 618
        Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2.Text = "Label182"
        '
        'lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1
        '
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1.BackColor = System.Drawing.Color.Black
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1.Enabled = False
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1.Location = New System.Drawing.Point(772, 195)
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1.Name = "lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1"
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1.Size = New System.Drawing.Size(24, 2)
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1.TabIndex = 617
        Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1.Text = "Label181"
        '
        'lbl_USI_H_C_Receive_Sub
        '
        Me.lbl_USI_H_C_Receive_Sub.Location = New System.Drawing.Point(790, 134)
        Me.lbl_USI_H_C_Receive_Sub.Name = "lbl_USI_H_C_Receive_Sub"
        Me.lbl_USI_H_C_Receive_Sub.Size = New System.Drawing.Size(182, 44)
        Me.lbl_USI_H_C_Receive_Sub.TabIndex = 615
        Me.lbl_USI_H_C_Receive_Sub.Text = "Below multiplexers are configured to divide the given input signals into differen" & _
    "t output signals:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl_USI_H_C_Receive
        '
        Me.lbl_USI_H_C_Receive.Location = New System.Drawing.Point(461, 13)
        Me.lbl_USI_H_C_Receive.Name = "lbl_USI_H_C_Receive"
        Me.lbl_USI_H_C_Receive.Size = New System.Drawing.Size(284, 40)
        Me.lbl_USI_H_C_Receive.TabIndex = 616
        Me.lbl_USI_H_C_Receive.Text = "Below is configured which internal MFU signal gets its data from which USI highsp" & _
    "eed transfer channel:"
        '
        'lbl_USIToSystemMuxControl10
        '
        Me.lbl_USIToSystemMuxControl10.AutoSize = True
        Me.lbl_USIToSystemMuxControl10.Location = New System.Drawing.Point(461, 345)
        Me.lbl_USIToSystemMuxControl10.Name = "lbl_USIToSystemMuxControl10"
        Me.lbl_USIToSystemMuxControl10.Size = New System.Drawing.Size(95, 13)
        Me.lbl_USIToSystemMuxControl10.TabIndex = 614
        Me.lbl_USIToSystemMuxControl10.Text = "Controller 2 system"
        '
        'lbl_USIToSystemMuxControl09
        '
        Me.lbl_USIToSystemMuxControl09.AutoSize = True
        Me.lbl_USIToSystemMuxControl09.Location = New System.Drawing.Point(461, 314)
        Me.lbl_USIToSystemMuxControl09.Name = "lbl_USIToSystemMuxControl09"
        Me.lbl_USIToSystemMuxControl09.Size = New System.Drawing.Size(95, 13)
        Me.lbl_USIToSystemMuxControl09.TabIndex = 613
        Me.lbl_USIToSystemMuxControl09.Text = "Controller 1 system"
        '
        'lbl_USIToSystemMuxControl08
        '
        Me.lbl_USIToSystemMuxControl08.AutoSize = True
        Me.lbl_USIToSystemMuxControl08.Location = New System.Drawing.Point(461, 283)
        Me.lbl_USIToSystemMuxControl08.Name = "lbl_USIToSystemMuxControl08"
        Me.lbl_USIToSystemMuxControl08.Size = New System.Drawing.Size(98, 13)
        Me.lbl_USIToSystemMuxControl08.TabIndex = 612
        Me.lbl_USIToSystemMuxControl08.Text = "Int. scope 2 system"
        '
        'lbl_USIToSystemMuxControl07
        '
        Me.lbl_USIToSystemMuxControl07.AutoSize = True
        Me.lbl_USIToSystemMuxControl07.Location = New System.Drawing.Point(461, 252)
        Me.lbl_USIToSystemMuxControl07.Name = "lbl_USIToSystemMuxControl07"
        Me.lbl_USIToSystemMuxControl07.Size = New System.Drawing.Size(98, 13)
        Me.lbl_USIToSystemMuxControl07.TabIndex = 611
        Me.lbl_USIToSystemMuxControl07.Text = "Int. scope 1 system"
        '
        'lbl_USIToSystemMuxControl06
        '
        Me.lbl_USIToSystemMuxControl06.AutoSize = True
        Me.lbl_USIToSystemMuxControl06.Location = New System.Drawing.Point(461, 221)
        Me.lbl_USIToSystemMuxControl06.Name = "lbl_USIToSystemMuxControl06"
        Me.lbl_USIToSystemMuxControl06.Size = New System.Drawing.Size(73, 13)
        Me.lbl_USIToSystemMuxControl06.TabIndex = 610
        Me.lbl_USIToSystemMuxControl06.Text = "DAC 2 system"
        '
        'lbl_USIToSystemMuxControl05
        '
        Me.lbl_USIToSystemMuxControl05.AutoSize = True
        Me.lbl_USIToSystemMuxControl05.Location = New System.Drawing.Point(461, 190)
        Me.lbl_USIToSystemMuxControl05.Name = "lbl_USIToSystemMuxControl05"
        Me.lbl_USIToSystemMuxControl05.Size = New System.Drawing.Size(73, 13)
        Me.lbl_USIToSystemMuxControl05.TabIndex = 609
        Me.lbl_USIToSystemMuxControl05.Text = "DAC 1 system"
        '
        'lbl_USIToSystemMuxControl04
        '
        Me.lbl_USIToSystemMuxControl04.AutoSize = True
        Me.lbl_USIToSystemMuxControl04.Location = New System.Drawing.Point(461, 157)
        Me.lbl_USIToSystemMuxControl04.Name = "lbl_USIToSystemMuxControl04"
        Me.lbl_USIToSystemMuxControl04.Size = New System.Drawing.Size(110, 13)
        Me.lbl_USIToSystemMuxControl04.TabIndex = 608
        Me.lbl_USIToSystemMuxControl04.Text = "Ext RAM module data"
        '
        'lbl_USIToSystemMuxControl03
        '
        Me.lbl_USIToSystemMuxControl03.AutoSize = True
        Me.lbl_USIToSystemMuxControl03.Location = New System.Drawing.Point(461, 126)
        Me.lbl_USIToSystemMuxControl03.Name = "lbl_USIToSystemMuxControl03"
        Me.lbl_USIToSystemMuxControl03.Size = New System.Drawing.Size(76, 13)
        Me.lbl_USIToSystemMuxControl03.TabIndex = 607
        Me.lbl_USIToSystemMuxControl03.Text = "Actual value B"
        '
        'lbl_USIToSystemMuxControl02
        '
        Me.lbl_USIToSystemMuxControl02.AutoSize = True
        Me.lbl_USIToSystemMuxControl02.Location = New System.Drawing.Point(461, 95)
        Me.lbl_USIToSystemMuxControl02.Name = "lbl_USIToSystemMuxControl02"
        Me.lbl_USIToSystemMuxControl02.Size = New System.Drawing.Size(76, 13)
        Me.lbl_USIToSystemMuxControl02.TabIndex = 606
        Me.lbl_USIToSystemMuxControl02.Text = "Actual value A"
        '
        'lbl_USIToSystemMuxControl01
        '
        Me.lbl_USIToSystemMuxControl01.AutoSize = True
        Me.lbl_USIToSystemMuxControl01.Location = New System.Drawing.Point(461, 64)
        Me.lbl_USIToSystemMuxControl01.Name = "lbl_USIToSystemMuxControl01"
        Me.lbl_USIToSystemMuxControl01.Size = New System.Drawing.Size(117, 13)
        Me.lbl_USIToSystemMuxControl01.TabIndex = 605
        Me.lbl_USIToSystemMuxControl01.Text = "PSU Status Information"
        '
        'lbl_USI_H_C_USI10
        '
        Me.lbl_USI_H_C_USI10.AutoSize = True
        Me.lbl_USI_H_C_USI10.Location = New System.Drawing.Point(5, 344)
        Me.lbl_USI_H_C_USI10.Name = "lbl_USI_H_C_USI10"
        Me.lbl_USI_H_C_USI10.Size = New System.Drawing.Size(40, 13)
        Me.lbl_USI_H_C_USI10.TabIndex = 592
        Me.lbl_USI_H_C_USI10.Text = "USI 10"
        '
        'lbl_USI_H_C_USI09
        '
        Me.lbl_USI_H_C_USI09.AutoSize = True
        Me.lbl_USI_H_C_USI09.Location = New System.Drawing.Point(5, 313)
        Me.lbl_USI_H_C_USI09.Name = "lbl_USI_H_C_USI09"
        Me.lbl_USI_H_C_USI09.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI09.TabIndex = 591
        Me.lbl_USI_H_C_USI09.Text = "USI 9"
        '
        'lbl_USI_H_C_USI08
        '
        Me.lbl_USI_H_C_USI08.AutoSize = True
        Me.lbl_USI_H_C_USI08.Location = New System.Drawing.Point(5, 282)
        Me.lbl_USI_H_C_USI08.Name = "lbl_USI_H_C_USI08"
        Me.lbl_USI_H_C_USI08.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI08.TabIndex = 584
        Me.lbl_USI_H_C_USI08.Text = "USI 8"
        '
        'lbl_USI_H_C_USI07
        '
        Me.lbl_USI_H_C_USI07.AutoSize = True
        Me.lbl_USI_H_C_USI07.Location = New System.Drawing.Point(5, 250)
        Me.lbl_USI_H_C_USI07.Name = "lbl_USI_H_C_USI07"
        Me.lbl_USI_H_C_USI07.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI07.TabIndex = 585
        Me.lbl_USI_H_C_USI07.Text = "USI 7"
        '
        'lbl_USI_H_C_USI06
        '
        Me.lbl_USI_H_C_USI06.AutoSize = True
        Me.lbl_USI_H_C_USI06.Location = New System.Drawing.Point(5, 219)
        Me.lbl_USI_H_C_USI06.Name = "lbl_USI_H_C_USI06"
        Me.lbl_USI_H_C_USI06.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI06.TabIndex = 582
        Me.lbl_USI_H_C_USI06.Text = "USI 6"
        '
        'lbl_USI_H_C_USI05
        '
        Me.lbl_USI_H_C_USI05.AutoSize = True
        Me.lbl_USI_H_C_USI05.Location = New System.Drawing.Point(5, 189)
        Me.lbl_USI_H_C_USI05.Name = "lbl_USI_H_C_USI05"
        Me.lbl_USI_H_C_USI05.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI05.TabIndex = 583
        Me.lbl_USI_H_C_USI05.Text = "USI 5"
        '
        'lbl_USI_H_C_USI04
        '
        Me.lbl_USI_H_C_USI04.AutoSize = True
        Me.lbl_USI_H_C_USI04.Location = New System.Drawing.Point(5, 157)
        Me.lbl_USI_H_C_USI04.Name = "lbl_USI_H_C_USI04"
        Me.lbl_USI_H_C_USI04.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI04.TabIndex = 586
        Me.lbl_USI_H_C_USI04.Text = "USI 4"
        '
        'lbl_USI_H_C_USI03
        '
        Me.lbl_USI_H_C_USI03.AutoSize = True
        Me.lbl_USI_H_C_USI03.Location = New System.Drawing.Point(5, 125)
        Me.lbl_USI_H_C_USI03.Name = "lbl_USI_H_C_USI03"
        Me.lbl_USI_H_C_USI03.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI03.TabIndex = 589
        Me.lbl_USI_H_C_USI03.Text = "USI 3"
        '
        'lbl_USI_H_C_USI02
        '
        Me.lbl_USI_H_C_USI02.AutoSize = True
        Me.lbl_USI_H_C_USI02.Location = New System.Drawing.Point(5, 95)
        Me.lbl_USI_H_C_USI02.Name = "lbl_USI_H_C_USI02"
        Me.lbl_USI_H_C_USI02.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI02.TabIndex = 590
        Me.lbl_USI_H_C_USI02.Text = "USI 2"
        '
        'lbl_USI_H_C_USI01
        '
        Me.lbl_USI_H_C_USI01.AutoSize = True
        Me.lbl_USI_H_C_USI01.Location = New System.Drawing.Point(5, 64)
        Me.lbl_USI_H_C_USI01.Name = "lbl_USI_H_C_USI01"
        Me.lbl_USI_H_C_USI01.Size = New System.Drawing.Size(34, 13)
        Me.lbl_USI_H_C_USI01.TabIndex = 587
        Me.lbl_USI_H_C_USI01.Text = "USI 1"
        '
        'lbl_USI_H_C_Transmit
        '
        Me.lbl_USI_H_C_Transmit.Location = New System.Drawing.Point(8, 5)
        Me.lbl_USI_H_C_Transmit.Name = "lbl_USI_H_C_Transmit"
        Me.lbl_USI_H_C_Transmit.Size = New System.Drawing.Size(196, 52)
        Me.lbl_USI_H_C_Transmit.TabIndex = 580
        Me.lbl_USI_H_C_Transmit.Text = "Below is configured which internal MFU signal/data is transmitted via which USI h" & _
    "ighspeed transfer channel:"
        '
        'USIWordSelectorMuxControl6
        '
        Me.USIWordSelectorMuxControl6.Location = New System.Drawing.Point(793, 339)
        Me.USIWordSelectorMuxControl6.Name = "USIWordSelectorMuxControl6"
        Me.USIWordSelectorMuxControl6.pbExpandControlButtonVisible = False
        Me.USIWordSelectorMuxControl6.pbInvertedOutputCheckBoxVisible = False
        Me.USIWordSelectorMuxControl6.pbUserChangedControlSettings = False
        Me.USIWordSelectorMuxControl6.piControlLargeWidth = 190
        Me.USIWordSelectorMuxControl6.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIWordSelectorMuxControl6.psControlName = "Multiplexer"
        Me.USIWordSelectorMuxControl6.Size = New System.Drawing.Size(190, 25)
        Me.USIWordSelectorMuxControl6.TabIndex = 25
        '
        'USIWordSelectorMuxControl5
        '
        Me.USIWordSelectorMuxControl5.Location = New System.Drawing.Point(793, 308)
        Me.USIWordSelectorMuxControl5.Name = "USIWordSelectorMuxControl5"
        Me.USIWordSelectorMuxControl5.pbExpandControlButtonVisible = False
        Me.USIWordSelectorMuxControl5.pbInvertedOutputCheckBoxVisible = False
        Me.USIWordSelectorMuxControl5.pbUserChangedControlSettings = False
        Me.USIWordSelectorMuxControl5.piControlLargeWidth = 190
        Me.USIWordSelectorMuxControl5.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIWordSelectorMuxControl5.psControlName = "Multiplexer"
        Me.USIWordSelectorMuxControl5.Size = New System.Drawing.Size(190, 25)
        Me.USIWordSelectorMuxControl5.TabIndex = 24
        '
        'USIToSystemMuxControl10
        '
        Me.USIToSystemMuxControl10.Location = New System.Drawing.Point(587, 339)
        Me.USIToSystemMuxControl10.Name = "USIToSystemMuxControl10"
        Me.USIToSystemMuxControl10.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl10.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl10.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl10.piControlLargeWidth = 190
        Me.USIToSystemMuxControl10.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl10.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl10.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl10.TabIndex = 19
        '
        'USIToSystemMuxControl09
        '
        Me.USIToSystemMuxControl09.Location = New System.Drawing.Point(587, 308)
        Me.USIToSystemMuxControl09.Name = "USIToSystemMuxControl09"
        Me.USIToSystemMuxControl09.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl09.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl09.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl09.piControlLargeWidth = 190
        Me.USIToSystemMuxControl09.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl09.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl09.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl09.TabIndex = 18
        '
        'USIToSystemMuxControl08
        '
        Me.USIToSystemMuxControl08.Location = New System.Drawing.Point(587, 277)
        Me.USIToSystemMuxControl08.Name = "USIToSystemMuxControl08"
        Me.USIToSystemMuxControl08.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl08.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl08.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl08.piControlLargeWidth = 190
        Me.USIToSystemMuxControl08.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl08.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl08.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl08.TabIndex = 17
        '
        'USIToSystemMuxControl07
        '
        Me.USIToSystemMuxControl07.Location = New System.Drawing.Point(587, 246)
        Me.USIToSystemMuxControl07.Name = "USIToSystemMuxControl07"
        Me.USIToSystemMuxControl07.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl07.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl07.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl07.piControlLargeWidth = 190
        Me.USIToSystemMuxControl07.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl07.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl07.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl07.TabIndex = 16
        '
        'USIToSystemMuxControl06
        '
        Me.USIToSystemMuxControl06.Location = New System.Drawing.Point(587, 215)
        Me.USIToSystemMuxControl06.Name = "USIToSystemMuxControl06"
        Me.USIToSystemMuxControl06.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl06.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl06.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl06.piControlLargeWidth = 190
        Me.USIToSystemMuxControl06.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl06.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl06.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl06.TabIndex = 15
        '
        'USIWordSelectorMuxControl4
        '
        Me.USIWordSelectorMuxControl4.Location = New System.Drawing.Point(793, 277)
        Me.USIWordSelectorMuxControl4.Name = "USIWordSelectorMuxControl4"
        Me.USIWordSelectorMuxControl4.pbExpandControlButtonVisible = False
        Me.USIWordSelectorMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.USIWordSelectorMuxControl4.pbUserChangedControlSettings = False
        Me.USIWordSelectorMuxControl4.piControlLargeWidth = 190
        Me.USIWordSelectorMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIWordSelectorMuxControl4.psControlName = "Multiplexer"
        Me.USIWordSelectorMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.USIWordSelectorMuxControl4.TabIndex = 23
        '
        'USIWordSelectorMuxControl2
        '
        Me.USIWordSelectorMuxControl2.Location = New System.Drawing.Point(793, 215)
        Me.USIWordSelectorMuxControl2.Name = "USIWordSelectorMuxControl2"
        Me.USIWordSelectorMuxControl2.pbExpandControlButtonVisible = False
        Me.USIWordSelectorMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.USIWordSelectorMuxControl2.pbUserChangedControlSettings = False
        Me.USIWordSelectorMuxControl2.piControlLargeWidth = 190
        Me.USIWordSelectorMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIWordSelectorMuxControl2.psControlName = "Multiplexer"
        Me.USIWordSelectorMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.USIWordSelectorMuxControl2.TabIndex = 21
        '
        'USIWordSelectorMuxControl3
        '
        Me.USIWordSelectorMuxControl3.Location = New System.Drawing.Point(793, 246)
        Me.USIWordSelectorMuxControl3.Name = "USIWordSelectorMuxControl3"
        Me.USIWordSelectorMuxControl3.pbExpandControlButtonVisible = False
        Me.USIWordSelectorMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.USIWordSelectorMuxControl3.pbUserChangedControlSettings = False
        Me.USIWordSelectorMuxControl3.piControlLargeWidth = 190
        Me.USIWordSelectorMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIWordSelectorMuxControl3.psControlName = "Multiplexer"
        Me.USIWordSelectorMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.USIWordSelectorMuxControl3.TabIndex = 22
        '
        'USIWordSelectorMuxControl1
        '
        Me.USIWordSelectorMuxControl1.Location = New System.Drawing.Point(793, 184)
        Me.USIWordSelectorMuxControl1.Name = "USIWordSelectorMuxControl1"
        Me.USIWordSelectorMuxControl1.pbExpandControlButtonVisible = False
        Me.USIWordSelectorMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.USIWordSelectorMuxControl1.pbUserChangedControlSettings = False
        Me.USIWordSelectorMuxControl1.piControlLargeWidth = 190
        Me.USIWordSelectorMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIWordSelectorMuxControl1.psControlName = "Multiplexer"
        Me.USIWordSelectorMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.USIWordSelectorMuxControl1.TabIndex = 20
        '
        'USIToSystemMuxControl05
        '
        Me.USIToSystemMuxControl05.Location = New System.Drawing.Point(587, 184)
        Me.USIToSystemMuxControl05.Name = "USIToSystemMuxControl05"
        Me.USIToSystemMuxControl05.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl05.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl05.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl05.piControlLargeWidth = 190
        Me.USIToSystemMuxControl05.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl05.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl05.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl05.TabIndex = 14
        '
        'USIToSystemMuxControl04
        '
        Me.USIToSystemMuxControl04.Location = New System.Drawing.Point(587, 153)
        Me.USIToSystemMuxControl04.Name = "USIToSystemMuxControl04"
        Me.USIToSystemMuxControl04.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl04.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl04.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl04.piControlLargeWidth = 190
        Me.USIToSystemMuxControl04.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl04.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl04.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl04.TabIndex = 13
        '
        'USIToSystemMuxControl03
        '
        Me.USIToSystemMuxControl03.Location = New System.Drawing.Point(587, 122)
        Me.USIToSystemMuxControl03.Name = "USIToSystemMuxControl03"
        Me.USIToSystemMuxControl03.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl03.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl03.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl03.piControlLargeWidth = 190
        Me.USIToSystemMuxControl03.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl03.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl03.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl03.TabIndex = 12
        '
        'USIToSystemMuxControl02
        '
        Me.USIToSystemMuxControl02.Location = New System.Drawing.Point(587, 91)
        Me.USIToSystemMuxControl02.Name = "USIToSystemMuxControl02"
        Me.USIToSystemMuxControl02.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl02.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl02.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl02.piControlLargeWidth = 190
        Me.USIToSystemMuxControl02.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl02.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl02.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl02.TabIndex = 11
        '
        'USIToSystemMuxControl01
        '
        Me.USIToSystemMuxControl01.Location = New System.Drawing.Point(587, 60)
        Me.USIToSystemMuxControl01.Name = "USIToSystemMuxControl01"
        Me.USIToSystemMuxControl01.pbExpandControlButtonVisible = False
        Me.USIToSystemMuxControl01.pbInvertedOutputCheckBoxVisible = False
        Me.USIToSystemMuxControl01.pbUserChangedControlSettings = False
        Me.USIToSystemMuxControl01.piControlLargeWidth = 190
        Me.USIToSystemMuxControl01.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.USIToSystemMuxControl01.psControlName = "Multiplexer"
        Me.USIToSystemMuxControl01.Size = New System.Drawing.Size(190, 25)
        Me.USIToSystemMuxControl01.TabIndex = 10
        '
        'DataToUSIMuxControl10
        '
        Me.DataToUSIMuxControl10.Location = New System.Drawing.Point(44, 339)
        Me.DataToUSIMuxControl10.Name = "DataToUSIMuxControl10"
        Me.DataToUSIMuxControl10.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl10.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl10.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl10.piControlLargeWidth = 400
        Me.DataToUSIMuxControl10.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl10.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl10.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl10.TabIndex = 9
        '
        'DataToUSIMuxControl09
        '
        Me.DataToUSIMuxControl09.Location = New System.Drawing.Point(44, 308)
        Me.DataToUSIMuxControl09.Name = "DataToUSIMuxControl09"
        Me.DataToUSIMuxControl09.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl09.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl09.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl09.piControlLargeWidth = 400
        Me.DataToUSIMuxControl09.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl09.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl09.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl09.TabIndex = 8
        '
        'DataToUSIMuxControl08
        '
        Me.DataToUSIMuxControl08.Location = New System.Drawing.Point(44, 277)
        Me.DataToUSIMuxControl08.Name = "DataToUSIMuxControl08"
        Me.DataToUSIMuxControl08.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl08.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl08.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl08.piControlLargeWidth = 400
        Me.DataToUSIMuxControl08.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl08.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl08.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl08.TabIndex = 7
        '
        'DataToUSIMuxControl07
        '
        Me.DataToUSIMuxControl07.Location = New System.Drawing.Point(44, 246)
        Me.DataToUSIMuxControl07.Name = "DataToUSIMuxControl07"
        Me.DataToUSIMuxControl07.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl07.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl07.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl07.piControlLargeWidth = 400
        Me.DataToUSIMuxControl07.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl07.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl07.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl07.TabIndex = 6
        '
        'DataToUSIMuxControl06
        '
        Me.DataToUSIMuxControl06.Location = New System.Drawing.Point(44, 215)
        Me.DataToUSIMuxControl06.Name = "DataToUSIMuxControl06"
        Me.DataToUSIMuxControl06.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl06.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl06.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl06.piControlLargeWidth = 400
        Me.DataToUSIMuxControl06.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl06.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl06.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl06.TabIndex = 5
        '
        'DataToUSIMuxControl05
        '
        Me.DataToUSIMuxControl05.Location = New System.Drawing.Point(44, 184)
        Me.DataToUSIMuxControl05.Name = "DataToUSIMuxControl05"
        Me.DataToUSIMuxControl05.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl05.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl05.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl05.piControlLargeWidth = 400
        Me.DataToUSIMuxControl05.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl05.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl05.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl05.TabIndex = 4
        '
        'DataToUSIMuxControl04
        '
        Me.DataToUSIMuxControl04.Location = New System.Drawing.Point(44, 153)
        Me.DataToUSIMuxControl04.Name = "DataToUSIMuxControl04"
        Me.DataToUSIMuxControl04.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl04.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl04.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl04.piControlLargeWidth = 400
        Me.DataToUSIMuxControl04.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl04.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl04.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl04.TabIndex = 3
        '
        'DataToUSIMuxControl03
        '
        Me.DataToUSIMuxControl03.Location = New System.Drawing.Point(44, 122)
        Me.DataToUSIMuxControl03.Name = "DataToUSIMuxControl03"
        Me.DataToUSIMuxControl03.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl03.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl03.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl03.piControlLargeWidth = 400
        Me.DataToUSIMuxControl03.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl03.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl03.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl03.TabIndex = 2
        '
        'DataToUSIMuxControl02
        '
        Me.DataToUSIMuxControl02.Location = New System.Drawing.Point(44, 91)
        Me.DataToUSIMuxControl02.Name = "DataToUSIMuxControl02"
        Me.DataToUSIMuxControl02.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl02.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl02.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl02.piControlLargeWidth = 400
        Me.DataToUSIMuxControl02.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl02.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl02.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl02.TabIndex = 1
        '
        'DataToUSIMuxControl01
        '
        Me.DataToUSIMuxControl01.Location = New System.Drawing.Point(44, 60)
        Me.DataToUSIMuxControl01.Name = "DataToUSIMuxControl01"
        Me.DataToUSIMuxControl01.pbExpandControlButtonVisible = False
        Me.DataToUSIMuxControl01.pbInvertedOutputCheckBoxVisible = False
        Me.DataToUSIMuxControl01.pbUserChangedControlSettings = False
        Me.DataToUSIMuxControl01.piControlLargeWidth = 400
        Me.DataToUSIMuxControl01.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DataToUSIMuxControl01.psControlName = "Multiplexer"
        Me.DataToUSIMuxControl01.Size = New System.Drawing.Size(400, 25)
        Me.DataToUSIMuxControl01.TabIndex = 0
        '
        'lbl_USIHighSpeedMFU2USI
        '
        Me.lbl_USIHighSpeedMFU2USI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_USIHighSpeedMFU2USI.Location = New System.Drawing.Point(4, 25)
        Me.lbl_USIHighSpeedMFU2USI.Name = "lbl_USIHighSpeedMFU2USI"
        Me.lbl_USIHighSpeedMFU2USI.Size = New System.Drawing.Size(443, 347)
        Me.lbl_USIHighSpeedMFU2USI.TabIndex = 625
        '
        'lbl_USIHighSpeedUSI2MFU
        '
        Me.lbl_USIHighSpeedUSI2MFU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_USIHighSpeedUSI2MFU.Location = New System.Drawing.Point(455, 25)
        Me.lbl_USIHighSpeedUSI2MFU.Name = "lbl_USIHighSpeedUSI2MFU"
        Me.lbl_USIHighSpeedUSI2MFU.Size = New System.Drawing.Size(540, 347)
        Me.lbl_USIHighSpeedUSI2MFU.TabIndex = 626
        '
        'btn_WriteUSIHighSpeedConfiguration
        '
        Me.btn_WriteUSIHighSpeedConfiguration.Location = New System.Drawing.Point(829, 375)
        Me.btn_WriteUSIHighSpeedConfiguration.Name = "btn_WriteUSIHighSpeedConfiguration"
        Me.btn_WriteUSIHighSpeedConfiguration.Size = New System.Drawing.Size(166, 40)
        Me.btn_WriteUSIHighSpeedConfiguration.TabIndex = 569
        Me.btn_WriteUSIHighSpeedConfiguration.Text = "Write USI Highspeed configuration into RAM"
        Me.btn_WriteUSIHighSpeedConfiguration.UseVisualStyleBackColor = True
        '
        'lbl_USIWordSelectorMuxControlx
        '
        Me.lbl_USIWordSelectorMuxControlx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_USIWordSelectorMuxControlx.Location = New System.Drawing.Point(785, 154)
        Me.lbl_USIWordSelectorMuxControlx.Name = "lbl_USIWordSelectorMuxControlx"
        Me.lbl_USIWordSelectorMuxControlx.Size = New System.Drawing.Size(200, 214)
        Me.lbl_USIWordSelectorMuxControlx.TabIndex = 626
        '
        'uc_MFUUSIHighSpeedConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DataToUSIMuxControl01)
        Me.Controls.Add(Me.DataToUSIMuxControl02)
        Me.Controls.Add(Me.DataToUSIMuxControl03)
        Me.Controls.Add(Me.DataToUSIMuxControl04)
        Me.Controls.Add(Me.DataToUSIMuxControl05)
        Me.Controls.Add(Me.DataToUSIMuxControl06)
        Me.Controls.Add(Me.DataToUSIMuxControl07)
        Me.Controls.Add(Me.DataToUSIMuxControl08)
        Me.Controls.Add(Me.DataToUSIMuxControl09)
        Me.Controls.Add(Me.DataToUSIMuxControl10)
        Me.Controls.Add(Me.USIToSystemMuxControl01)
        Me.Controls.Add(Me.USIToSystemMuxControl02)
        Me.Controls.Add(Me.USIToSystemMuxControl03)
        Me.Controls.Add(Me.USIToSystemMuxControl04)
        Me.Controls.Add(Me.USIToSystemMuxControl05)
        Me.Controls.Add(Me.USIWordSelectorMuxControl1)
        Me.Controls.Add(Me.USIWordSelectorMuxControl3)
        Me.Controls.Add(Me.USIWordSelectorMuxControl2)
        Me.Controls.Add(Me.USIWordSelectorMuxControl4)
        Me.Controls.Add(Me.USIToSystemMuxControl06)
        Me.Controls.Add(Me.USIToSystemMuxControl07)
        Me.Controls.Add(Me.USIToSystemMuxControl08)
        Me.Controls.Add(Me.USIToSystemMuxControl09)
        Me.Controls.Add(Me.USIToSystemMuxControl10)
        Me.Controls.Add(Me.USIWordSelectorMuxControl5)
        Me.Controls.Add(Me.USIWordSelectorMuxControl6)
        Me.Controls.Add(Me.lbl_USI_H_C_Receive_Sub)
        Me.Controls.Add(Me.lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6)
        Me.Controls.Add(Me.lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5)
        Me.Controls.Add(Me.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4)
        Me.Controls.Add(Me.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3)
        Me.Controls.Add(Me.lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2)
        Me.Controls.Add(Me.lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1)
        Me.Controls.Add(Me.lbl_USI_H_C_Receive)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl10)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl09)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl08)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl07)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl06)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl05)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl04)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl03)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl02)
        Me.Controls.Add(Me.lbl_USIToSystemMuxControl01)
        Me.Controls.Add(Me.lbl_USI_H_C_USI10)
        Me.Controls.Add(Me.lbl_USI_H_C_USI09)
        Me.Controls.Add(Me.lbl_USI_H_C_USI08)
        Me.Controls.Add(Me.lbl_USI_H_C_USI07)
        Me.Controls.Add(Me.lbl_USI_H_C_USI06)
        Me.Controls.Add(Me.lbl_USI_H_C_USI05)
        Me.Controls.Add(Me.lbl_USI_H_C_USI04)
        Me.Controls.Add(Me.lbl_USI_H_C_USI03)
        Me.Controls.Add(Me.lbl_USI_H_C_USI02)
        Me.Controls.Add(Me.lbl_USI_H_C_USI01)
        Me.Controls.Add(Me.lbl_USI_H_C_Transmit)
        Me.Controls.Add(Me.lbl_USIHighSpeedMFU2USI)
        Me.Controls.Add(Me.btn_WriteUSIHighSpeedConfiguration)
        Me.Controls.Add(Me.lbl_USIWordSelectorMuxControlx)
        Me.Controls.Add(Me.lbl_USIHighSpeedUSI2MFU)
        Me.Name = "uc_MFUUSIHighSpeedConfiguration"
        Me.Size = New System.Drawing.Size(1007, 420)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Line_USIToSystemMuxControl10_ToUSIWordSelectorMuxControl6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Line_USIToSystemMuxControl09_ToUSIWordSelectorMuxControl5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Line_USIToSystemMuxControl06_ToUSIWordSelectorMuxControl2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Line_USIToSystemMuxControl05_ToUSIWordSelectorMuxControl1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_Receive_Sub As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_Receive As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl10 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl09 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl08 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl07 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl06 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl05 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl04 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl03 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl02 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIToSystemMuxControl01 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI10 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI09 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI08 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI07 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI06 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI05 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI04 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI03 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI02 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_USI01 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_H_C_Transmit As System.Windows.Forms.Label
    Friend WithEvents USIWordSelectorMuxControl6 As ACU_Controls.MuxControl
    Friend WithEvents USIWordSelectorMuxControl5 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl10 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl09 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl08 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl07 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl06 As ACU_Controls.MuxControl
    Friend WithEvents USIWordSelectorMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents USIWordSelectorMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents USIWordSelectorMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents USIWordSelectorMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl05 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl04 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl03 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl02 As ACU_Controls.MuxControl
    Friend WithEvents USIToSystemMuxControl01 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl10 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl09 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl08 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl07 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl06 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl05 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl04 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl03 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl02 As ACU_Controls.MuxControl
    Friend WithEvents DataToUSIMuxControl01 As ACU_Controls.MuxControl
    Friend WithEvents lbl_USIHighSpeedMFU2USI As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedUSI2MFU As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUSIHighSpeedConfiguration As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIWordSelectorMuxControlx As System.Windows.Forms.Label
End Class
End Namespace
