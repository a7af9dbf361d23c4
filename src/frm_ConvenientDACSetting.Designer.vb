Namespace Power_Config_Advanced
Partial Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ConvenientDACSetting))
        Me.lbl_Desc_DAC1 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.lbl_Desc_DAC2 = New System.Windows.Forms.Label()
        Me.lbl_Desc_DAC3 = New System.Windows.Forms.Label()
        Me.lbl_Desc_DAC4 = New System.Windows.Forms.Label()
        Me.lbl_Desc_Offset = New System.Windows.Forms.Label()
        Me.lbl_Gain = New System.Windows.Forms.Label()
        Me.btn_DecadeDown_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_DecadeUp_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionDown_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_OffsetDAC1 = New System.Windows.Forms.Button()
        Me.tbo_Decade_OffsetDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_UnitPosition_OffsetDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_OffsetDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_OffsetDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_OffsetDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_OffsetDAC1 = New System.Windows.Forms.TextBox()
        Me.lbl_Comma_Desc_OffsetDAC1 = New System.Windows.Forms.Label()
        Me.tbo_Sign_OffsetDAC1 = New System.Windows.Forms.TextBox()
        Me.lbl_Comma_Desc_OffsetDAC2 = New System.Windows.Forms.Label()
        Me.btn_DecadeDown_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_DecadeUp_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionDown_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_OffsetDAC2 = New System.Windows.Forms.Button()
        Me.tbo_Decade_OffsetDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_Sign_OffsetDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_UnitPosition_OffsetDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_OffsetDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_OffsetDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_OffsetDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_OffsetDAC2 = New System.Windows.Forms.TextBox()
        Me.lbl_Comma_Desc_OffsetDAC3 = New System.Windows.Forms.Label()
        Me.btn_DecadeDown_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_DecadeUp_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionDown_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_OffsetDAC3 = New System.Windows.Forms.Button()
        Me.tbo_Decade_OffsetDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_Sign_OffsetDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_UnitPosition_OffsetDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_OffsetDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_OffsetDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_OffsetDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_OffsetDAC3 = New System.Windows.Forms.TextBox()
        Me.lbl_Comma_Desc_OffsetDAC4 = New System.Windows.Forms.Label()
        Me.btn_DecadeDown_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_DecadeUp_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionDown_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_OffsetDAC4 = New System.Windows.Forms.Button()
        Me.tbo_Decade_OffsetDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_Sign_OffsetDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_UnitPosition_OffsetDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_OffsetDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_OffsetDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_OffsetDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_OffsetDAC4 = New System.Windows.Forms.TextBox()
        Me.lbl_Comma_Desc_GainDAC1 = New System.Windows.Forms.Label()
        Me.lbl_Comma_Desc_GainDAC2 = New System.Windows.Forms.Label()
        Me.lbl_Comma_Desc_GainDAC3 = New System.Windows.Forms.Label()
        Me.lbl_Comma_Desc_GainDAC4 = New System.Windows.Forms.Label()
        Me.btn_UnitPositionDown_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionDown_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionDown_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionDown_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_UnitPositionUp_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceDown_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_FirstDecimalPlaceUp_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceDown_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_SecondDecimalPlaceUp_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceDown_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_GainDAC1 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_ThirdDecimalPlaceUp_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_GainDAC2 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceDown_GainDAC4 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_GainDAC3 = New System.Windows.Forms.Button()
        Me.btn_FourthDecimalPlaceUp_GainDAC4 = New System.Windows.Forms.Button()
        Me.tbo_UnitPosition_GainDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_GainDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_UnitPosition_GainDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_GainDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_UnitPosition_GainDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_GainDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_UnitPosition_GainDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_GainDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_GainDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_GainDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_FirstDecimalPlace_GainDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_GainDAC1 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_GainDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_GainDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_SecondDecimalPlace_GainDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_GainDAC2 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_GainDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_GainDAC3 = New System.Windows.Forms.TextBox()
        Me.tbo_ThirdDecimalPlace_GainDAC4 = New System.Windows.Forms.TextBox()
        Me.tbo_FourthDecimalPlace_GainDAC4 = New System.Windows.Forms.TextBox()
        Me.lbl_OffsetHeadLine = New System.Windows.Forms.Label()
        Me.lbl_GainHeadLine = New System.Windows.Forms.Label()
        Me.chk_AutoAdoptChanges = New System.Windows.Forms.CheckBox()
        Me.lbl_Desc_Connection_DAC1 = New System.Windows.Forms.Label()
        Me.lbl_Desc_Connection_DAC2 = New System.Windows.Forms.Label()
        Me.lbl_Desc_Connection_DAC3 = New System.Windows.Forms.Label()
        Me.lbl_Desc_Connection_DAC4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_Desc_DAC1
        '
        Me.lbl_Desc_DAC1.AutoSize = True
        Me.lbl_Desc_DAC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_DAC1.Location = New System.Drawing.Point(11, 75)
        Me.lbl_Desc_DAC1.Name = "lbl_Desc_DAC1"
        Me.lbl_Desc_DAC1.Size = New System.Drawing.Size(74, 25)
        Me.lbl_Desc_DAC1.TabIndex = 9
        Me.lbl_Desc_DAC1.Text = "DAC 1"
        '
        'lbl_Desc_DAC2
        '
        Me.lbl_Desc_DAC2.AutoSize = True
        Me.lbl_Desc_DAC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_DAC2.Location = New System.Drawing.Point(11, 167)
        Me.lbl_Desc_DAC2.Name = "lbl_Desc_DAC2"
        Me.lbl_Desc_DAC2.Size = New System.Drawing.Size(74, 25)
        Me.lbl_Desc_DAC2.TabIndex = 9
        Me.lbl_Desc_DAC2.Text = "DAC 2"
        '
        'lbl_Desc_DAC3
        '
        Me.lbl_Desc_DAC3.AutoSize = True
        Me.lbl_Desc_DAC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_DAC3.Location = New System.Drawing.Point(11, 259)
        Me.lbl_Desc_DAC3.Name = "lbl_Desc_DAC3"
        Me.lbl_Desc_DAC3.Size = New System.Drawing.Size(74, 25)
        Me.lbl_Desc_DAC3.TabIndex = 9
        Me.lbl_Desc_DAC3.Text = "DAC 3"
        '
        'lbl_Desc_DAC4
        '
        Me.lbl_Desc_DAC4.AutoSize = True
        Me.lbl_Desc_DAC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_DAC4.Location = New System.Drawing.Point(11, 351)
        Me.lbl_Desc_DAC4.Name = "lbl_Desc_DAC4"
        Me.lbl_Desc_DAC4.Size = New System.Drawing.Size(74, 25)
        Me.lbl_Desc_DAC4.TabIndex = 9
        Me.lbl_Desc_DAC4.Text = "DAC 4"
        '
        'lbl_Desc_Offset
        '
        Me.lbl_Desc_Offset.AutoSize = True
        Me.lbl_Desc_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_Offset.Location = New System.Drawing.Point(229, 31)
        Me.lbl_Desc_Offset.Name = "lbl_Desc_Offset"
        Me.lbl_Desc_Offset.Size = New System.Drawing.Size(69, 25)
        Me.lbl_Desc_Offset.TabIndex = 9
        Me.lbl_Desc_Offset.Text = "Offset"
        '
        'lbl_Gain
        '
        Me.lbl_Gain.AutoSize = True
        Me.lbl_Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Gain.Location = New System.Drawing.Point(477, 31)
        Me.lbl_Gain.Name = "lbl_Gain"
        Me.lbl_Gain.Size = New System.Drawing.Size(57, 25)
        Me.lbl_Gain.TabIndex = 9
        Me.lbl_Gain.Text = "Gain"
        '
        'btn_DecadeDown_OffsetDAC1
        '
        Me.btn_DecadeDown_OffsetDAC1.Image = CType(resources.GetObject("btn_DecadeDown_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_DecadeDown_OffsetDAC1.Location = New System.Drawing.Point(166, 128)
        Me.btn_DecadeDown_OffsetDAC1.Name = "btn_DecadeDown_OffsetDAC1"
        Me.btn_DecadeDown_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeDown_OffsetDAC1.TabIndex = 13
        Me.btn_DecadeDown_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_DecadeUp_OffsetDAC1
        '
        Me.btn_DecadeUp_OffsetDAC1.Image = CType(resources.GetObject("btn_DecadeUp_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_DecadeUp_OffsetDAC1.Location = New System.Drawing.Point(166, 108)
        Me.btn_DecadeUp_OffsetDAC1.Name = "btn_DecadeUp_OffsetDAC1"
        Me.btn_DecadeUp_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeUp_OffsetDAC1.TabIndex = 13
        Me.btn_DecadeUp_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionDown_OffsetDAC1
        '
        Me.btn_UnitPositionDown_OffsetDAC1.Image = CType(resources.GetObject("btn_UnitPositionDown_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_OffsetDAC1.Location = New System.Drawing.Point(195, 128)
        Me.btn_UnitPositionDown_OffsetDAC1.Name = "btn_UnitPositionDown_OffsetDAC1"
        Me.btn_UnitPositionDown_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_OffsetDAC1.TabIndex = 13
        Me.btn_UnitPositionDown_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_OffsetDAC1
        '
        Me.btn_UnitPositionUp_OffsetDAC1.Image = CType(resources.GetObject("btn_UnitPositionUp_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_OffsetDAC1.Location = New System.Drawing.Point(195, 108)
        Me.btn_UnitPositionUp_OffsetDAC1.Name = "btn_UnitPositionUp_OffsetDAC1"
        Me.btn_UnitPositionUp_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_OffsetDAC1.TabIndex = 13
        Me.btn_UnitPositionUp_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_OffsetDAC1
        '
        Me.btn_FirstDecimalPlaceDown_OffsetDAC1.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC1.Location = New System.Drawing.Point(250, 128)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC1.Name = "btn_FirstDecimalPlaceDown_OffsetDAC1"
        Me.btn_FirstDecimalPlaceDown_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC1.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_OffsetDAC1
        '
        Me.btn_FirstDecimalPlaceUp_OffsetDAC1.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC1.Location = New System.Drawing.Point(250, 108)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC1.Name = "btn_FirstDecimalPlaceUp_OffsetDAC1"
        Me.btn_FirstDecimalPlaceUp_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC1.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_OffsetDAC1
        '
        Me.btn_SecondDecimalPlaceDown_OffsetDAC1.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC1.Location = New System.Drawing.Point(279, 128)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC1.Name = "btn_SecondDecimalPlaceDown_OffsetDAC1"
        Me.btn_SecondDecimalPlaceDown_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC1.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_OffsetDAC1
        '
        Me.btn_SecondDecimalPlaceUp_OffsetDAC1.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC1.Location = New System.Drawing.Point(279, 108)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC1.Name = "btn_SecondDecimalPlaceUp_OffsetDAC1"
        Me.btn_SecondDecimalPlaceUp_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC1.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_OffsetDAC1
        '
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC1.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC1.Location = New System.Drawing.Point(308, 128)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC1.Name = "btn_ThirdDecimalPlaceDown_OffsetDAC1"
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC1.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_OffsetDAC1
        '
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC1.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC1.Location = New System.Drawing.Point(308, 108)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC1.Name = "btn_ThirdDecimalPlaceUp_OffsetDAC1"
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC1.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_OffsetDAC1
        '
        Me.btn_FourthDecimalPlaceDown_OffsetDAC1.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC1.Location = New System.Drawing.Point(337, 128)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC1.Name = "btn_FourthDecimalPlaceDown_OffsetDAC1"
        Me.btn_FourthDecimalPlaceDown_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC1.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_OffsetDAC1
        '
        Me.btn_FourthDecimalPlaceUp_OffsetDAC1.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_OffsetDAC1.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC1.Location = New System.Drawing.Point(337, 108)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC1.Name = "btn_FourthDecimalPlaceUp_OffsetDAC1"
        Me.btn_FourthDecimalPlaceUp_OffsetDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC1.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_OffsetDAC1.UseVisualStyleBackColor = True
        '
        'tbo_Decade_OffsetDAC1
        '
        Me.tbo_Decade_OffsetDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Decade_OffsetDAC1.Location = New System.Drawing.Point(166, 65)
        Me.tbo_Decade_OffsetDAC1.Name = "tbo_Decade_OffsetDAC1"
        Me.tbo_Decade_OffsetDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Decade_OffsetDAC1.TabIndex = 14
        '
        'tbo_UnitPosition_OffsetDAC1
        '
        Me.tbo_UnitPosition_OffsetDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_OffsetDAC1.Location = New System.Drawing.Point(195, 65)
        Me.tbo_UnitPosition_OffsetDAC1.Name = "tbo_UnitPosition_OffsetDAC1"
        Me.tbo_UnitPosition_OffsetDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_OffsetDAC1.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_OffsetDAC1
        '
        Me.tbo_FirstDecimalPlace_OffsetDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_OffsetDAC1.Location = New System.Drawing.Point(250, 65)
        Me.tbo_FirstDecimalPlace_OffsetDAC1.Name = "tbo_FirstDecimalPlace_OffsetDAC1"
        Me.tbo_FirstDecimalPlace_OffsetDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_OffsetDAC1.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_OffsetDAC1
        '
        Me.tbo_SecondDecimalPlace_OffsetDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_OffsetDAC1.Location = New System.Drawing.Point(279, 65)
        Me.tbo_SecondDecimalPlace_OffsetDAC1.Name = "tbo_SecondDecimalPlace_OffsetDAC1"
        Me.tbo_SecondDecimalPlace_OffsetDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_OffsetDAC1.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_OffsetDAC1
        '
        Me.tbo_ThirdDecimalPlace_OffsetDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_OffsetDAC1.Location = New System.Drawing.Point(308, 65)
        Me.tbo_ThirdDecimalPlace_OffsetDAC1.Name = "tbo_ThirdDecimalPlace_OffsetDAC1"
        Me.tbo_ThirdDecimalPlace_OffsetDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_OffsetDAC1.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_OffsetDAC1
        '
        Me.tbo_FourthDecimalPlace_OffsetDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_OffsetDAC1.Location = New System.Drawing.Point(337, 65)
        Me.tbo_FourthDecimalPlace_OffsetDAC1.Name = "tbo_FourthDecimalPlace_OffsetDAC1"
        Me.tbo_FourthDecimalPlace_OffsetDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_OffsetDAC1.TabIndex = 14
        '
        'lbl_Comma_Desc_OffsetDAC1
        '
        Me.lbl_Comma_Desc_OffsetDAC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_OffsetDAC1.Location = New System.Drawing.Point(230, 87)
        Me.lbl_Comma_Desc_OffsetDAC1.Name = "lbl_Comma_Desc_OffsetDAC1"
        Me.lbl_Comma_Desc_OffsetDAC1.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_OffsetDAC1.TabIndex = 12
        Me.lbl_Comma_Desc_OffsetDAC1.Text = "."
        '
        'tbo_Sign_OffsetDAC1
        '
        Me.tbo_Sign_OffsetDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Sign_OffsetDAC1.Location = New System.Drawing.Point(137, 65)
        Me.tbo_Sign_OffsetDAC1.Name = "tbo_Sign_OffsetDAC1"
        Me.tbo_Sign_OffsetDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Sign_OffsetDAC1.TabIndex = 14
        '
        'lbl_Comma_Desc_OffsetDAC2
        '
        Me.lbl_Comma_Desc_OffsetDAC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_OffsetDAC2.Location = New System.Drawing.Point(230, 179)
        Me.lbl_Comma_Desc_OffsetDAC2.Name = "lbl_Comma_Desc_OffsetDAC2"
        Me.lbl_Comma_Desc_OffsetDAC2.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_OffsetDAC2.TabIndex = 12
        Me.lbl_Comma_Desc_OffsetDAC2.Text = "."
        '
        'btn_DecadeDown_OffsetDAC2
        '
        Me.btn_DecadeDown_OffsetDAC2.Image = CType(resources.GetObject("btn_DecadeDown_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_DecadeDown_OffsetDAC2.Location = New System.Drawing.Point(166, 220)
        Me.btn_DecadeDown_OffsetDAC2.Name = "btn_DecadeDown_OffsetDAC2"
        Me.btn_DecadeDown_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeDown_OffsetDAC2.TabIndex = 13
        Me.btn_DecadeDown_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_DecadeUp_OffsetDAC2
        '
        Me.btn_DecadeUp_OffsetDAC2.Image = CType(resources.GetObject("btn_DecadeUp_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_DecadeUp_OffsetDAC2.Location = New System.Drawing.Point(166, 200)
        Me.btn_DecadeUp_OffsetDAC2.Name = "btn_DecadeUp_OffsetDAC2"
        Me.btn_DecadeUp_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeUp_OffsetDAC2.TabIndex = 13
        Me.btn_DecadeUp_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionDown_OffsetDAC2
        '
        Me.btn_UnitPositionDown_OffsetDAC2.Image = CType(resources.GetObject("btn_UnitPositionDown_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_OffsetDAC2.Location = New System.Drawing.Point(195, 220)
        Me.btn_UnitPositionDown_OffsetDAC2.Name = "btn_UnitPositionDown_OffsetDAC2"
        Me.btn_UnitPositionDown_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_OffsetDAC2.TabIndex = 13
        Me.btn_UnitPositionDown_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_OffsetDAC2
        '
        Me.btn_UnitPositionUp_OffsetDAC2.Image = CType(resources.GetObject("btn_UnitPositionUp_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_OffsetDAC2.Location = New System.Drawing.Point(195, 200)
        Me.btn_UnitPositionUp_OffsetDAC2.Name = "btn_UnitPositionUp_OffsetDAC2"
        Me.btn_UnitPositionUp_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_OffsetDAC2.TabIndex = 13
        Me.btn_UnitPositionUp_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_OffsetDAC2
        '
        Me.btn_FirstDecimalPlaceDown_OffsetDAC2.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC2.Location = New System.Drawing.Point(250, 220)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC2.Name = "btn_FirstDecimalPlaceDown_OffsetDAC2"
        Me.btn_FirstDecimalPlaceDown_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC2.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_OffsetDAC2
        '
        Me.btn_FirstDecimalPlaceUp_OffsetDAC2.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC2.Location = New System.Drawing.Point(250, 200)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC2.Name = "btn_FirstDecimalPlaceUp_OffsetDAC2"
        Me.btn_FirstDecimalPlaceUp_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC2.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_OffsetDAC2
        '
        Me.btn_SecondDecimalPlaceDown_OffsetDAC2.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC2.Location = New System.Drawing.Point(279, 220)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC2.Name = "btn_SecondDecimalPlaceDown_OffsetDAC2"
        Me.btn_SecondDecimalPlaceDown_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC2.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_OffsetDAC2
        '
        Me.btn_SecondDecimalPlaceUp_OffsetDAC2.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC2.Location = New System.Drawing.Point(279, 200)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC2.Name = "btn_SecondDecimalPlaceUp_OffsetDAC2"
        Me.btn_SecondDecimalPlaceUp_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC2.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_OffsetDAC2
        '
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC2.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC2.Location = New System.Drawing.Point(308, 220)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC2.Name = "btn_ThirdDecimalPlaceDown_OffsetDAC2"
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC2.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_OffsetDAC2
        '
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC2.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC2.Location = New System.Drawing.Point(308, 200)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC2.Name = "btn_ThirdDecimalPlaceUp_OffsetDAC2"
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC2.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_OffsetDAC2
        '
        Me.btn_FourthDecimalPlaceDown_OffsetDAC2.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC2.Location = New System.Drawing.Point(337, 220)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC2.Name = "btn_FourthDecimalPlaceDown_OffsetDAC2"
        Me.btn_FourthDecimalPlaceDown_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC2.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_OffsetDAC2
        '
        Me.btn_FourthDecimalPlaceUp_OffsetDAC2.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_OffsetDAC2.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC2.Location = New System.Drawing.Point(337, 200)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC2.Name = "btn_FourthDecimalPlaceUp_OffsetDAC2"
        Me.btn_FourthDecimalPlaceUp_OffsetDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC2.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_OffsetDAC2.UseVisualStyleBackColor = True
        '
        'tbo_Decade_OffsetDAC2
        '
        Me.tbo_Decade_OffsetDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Decade_OffsetDAC2.Location = New System.Drawing.Point(166, 157)
        Me.tbo_Decade_OffsetDAC2.Name = "tbo_Decade_OffsetDAC2"
        Me.tbo_Decade_OffsetDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Decade_OffsetDAC2.TabIndex = 14
        '
        'tbo_Sign_OffsetDAC2
        '
        Me.tbo_Sign_OffsetDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Sign_OffsetDAC2.Location = New System.Drawing.Point(137, 157)
        Me.tbo_Sign_OffsetDAC2.Name = "tbo_Sign_OffsetDAC2"
        Me.tbo_Sign_OffsetDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Sign_OffsetDAC2.TabIndex = 14
        '
        'tbo_UnitPosition_OffsetDAC2
        '
        Me.tbo_UnitPosition_OffsetDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_OffsetDAC2.Location = New System.Drawing.Point(195, 157)
        Me.tbo_UnitPosition_OffsetDAC2.Name = "tbo_UnitPosition_OffsetDAC2"
        Me.tbo_UnitPosition_OffsetDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_OffsetDAC2.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_OffsetDAC2
        '
        Me.tbo_FirstDecimalPlace_OffsetDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_OffsetDAC2.Location = New System.Drawing.Point(250, 157)
        Me.tbo_FirstDecimalPlace_OffsetDAC2.Name = "tbo_FirstDecimalPlace_OffsetDAC2"
        Me.tbo_FirstDecimalPlace_OffsetDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_OffsetDAC2.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_OffsetDAC2
        '
        Me.tbo_SecondDecimalPlace_OffsetDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_OffsetDAC2.Location = New System.Drawing.Point(279, 157)
        Me.tbo_SecondDecimalPlace_OffsetDAC2.Name = "tbo_SecondDecimalPlace_OffsetDAC2"
        Me.tbo_SecondDecimalPlace_OffsetDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_OffsetDAC2.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_OffsetDAC2
        '
        Me.tbo_ThirdDecimalPlace_OffsetDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_OffsetDAC2.Location = New System.Drawing.Point(308, 157)
        Me.tbo_ThirdDecimalPlace_OffsetDAC2.Name = "tbo_ThirdDecimalPlace_OffsetDAC2"
        Me.tbo_ThirdDecimalPlace_OffsetDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_OffsetDAC2.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_OffsetDAC2
        '
        Me.tbo_FourthDecimalPlace_OffsetDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_OffsetDAC2.Location = New System.Drawing.Point(337, 157)
        Me.tbo_FourthDecimalPlace_OffsetDAC2.Name = "tbo_FourthDecimalPlace_OffsetDAC2"
        Me.tbo_FourthDecimalPlace_OffsetDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_OffsetDAC2.TabIndex = 14
        '
        'lbl_Comma_Desc_OffsetDAC3
        '
        Me.lbl_Comma_Desc_OffsetDAC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_OffsetDAC3.Location = New System.Drawing.Point(230, 271)
        Me.lbl_Comma_Desc_OffsetDAC3.Name = "lbl_Comma_Desc_OffsetDAC3"
        Me.lbl_Comma_Desc_OffsetDAC3.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_OffsetDAC3.TabIndex = 12
        Me.lbl_Comma_Desc_OffsetDAC3.Text = "."
        '
        'btn_DecadeDown_OffsetDAC3
        '
        Me.btn_DecadeDown_OffsetDAC3.Image = CType(resources.GetObject("btn_DecadeDown_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_DecadeDown_OffsetDAC3.Location = New System.Drawing.Point(166, 312)
        Me.btn_DecadeDown_OffsetDAC3.Name = "btn_DecadeDown_OffsetDAC3"
        Me.btn_DecadeDown_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeDown_OffsetDAC3.TabIndex = 13
        Me.btn_DecadeDown_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_DecadeUp_OffsetDAC3
        '
        Me.btn_DecadeUp_OffsetDAC3.Image = CType(resources.GetObject("btn_DecadeUp_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_DecadeUp_OffsetDAC3.Location = New System.Drawing.Point(166, 292)
        Me.btn_DecadeUp_OffsetDAC3.Name = "btn_DecadeUp_OffsetDAC3"
        Me.btn_DecadeUp_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeUp_OffsetDAC3.TabIndex = 13
        Me.btn_DecadeUp_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionDown_OffsetDAC3
        '
        Me.btn_UnitPositionDown_OffsetDAC3.Image = CType(resources.GetObject("btn_UnitPositionDown_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_OffsetDAC3.Location = New System.Drawing.Point(195, 312)
        Me.btn_UnitPositionDown_OffsetDAC3.Name = "btn_UnitPositionDown_OffsetDAC3"
        Me.btn_UnitPositionDown_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_OffsetDAC3.TabIndex = 13
        Me.btn_UnitPositionDown_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_OffsetDAC3
        '
        Me.btn_UnitPositionUp_OffsetDAC3.Image = CType(resources.GetObject("btn_UnitPositionUp_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_OffsetDAC3.Location = New System.Drawing.Point(195, 292)
        Me.btn_UnitPositionUp_OffsetDAC3.Name = "btn_UnitPositionUp_OffsetDAC3"
        Me.btn_UnitPositionUp_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_OffsetDAC3.TabIndex = 13
        Me.btn_UnitPositionUp_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_OffsetDAC3
        '
        Me.btn_FirstDecimalPlaceDown_OffsetDAC3.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC3.Location = New System.Drawing.Point(250, 312)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC3.Name = "btn_FirstDecimalPlaceDown_OffsetDAC3"
        Me.btn_FirstDecimalPlaceDown_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC3.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_OffsetDAC3
        '
        Me.btn_FirstDecimalPlaceUp_OffsetDAC3.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC3.Location = New System.Drawing.Point(250, 292)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC3.Name = "btn_FirstDecimalPlaceUp_OffsetDAC3"
        Me.btn_FirstDecimalPlaceUp_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC3.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_OffsetDAC3
        '
        Me.btn_SecondDecimalPlaceDown_OffsetDAC3.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC3.Location = New System.Drawing.Point(279, 312)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC3.Name = "btn_SecondDecimalPlaceDown_OffsetDAC3"
        Me.btn_SecondDecimalPlaceDown_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC3.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_OffsetDAC3
        '
        Me.btn_SecondDecimalPlaceUp_OffsetDAC3.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC3.Location = New System.Drawing.Point(279, 292)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC3.Name = "btn_SecondDecimalPlaceUp_OffsetDAC3"
        Me.btn_SecondDecimalPlaceUp_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC3.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_OffsetDAC3
        '
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC3.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC3.Location = New System.Drawing.Point(308, 312)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC3.Name = "btn_ThirdDecimalPlaceDown_OffsetDAC3"
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC3.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_OffsetDAC3
        '
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC3.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC3.Location = New System.Drawing.Point(308, 292)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC3.Name = "btn_ThirdDecimalPlaceUp_OffsetDAC3"
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC3.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_OffsetDAC3
        '
        Me.btn_FourthDecimalPlaceDown_OffsetDAC3.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC3.Location = New System.Drawing.Point(337, 312)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC3.Name = "btn_FourthDecimalPlaceDown_OffsetDAC3"
        Me.btn_FourthDecimalPlaceDown_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC3.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_OffsetDAC3
        '
        Me.btn_FourthDecimalPlaceUp_OffsetDAC3.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_OffsetDAC3.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC3.Location = New System.Drawing.Point(337, 292)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC3.Name = "btn_FourthDecimalPlaceUp_OffsetDAC3"
        Me.btn_FourthDecimalPlaceUp_OffsetDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC3.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_OffsetDAC3.UseVisualStyleBackColor = True
        '
        'tbo_Decade_OffsetDAC3
        '
        Me.tbo_Decade_OffsetDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Decade_OffsetDAC3.Location = New System.Drawing.Point(166, 249)
        Me.tbo_Decade_OffsetDAC3.Name = "tbo_Decade_OffsetDAC3"
        Me.tbo_Decade_OffsetDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Decade_OffsetDAC3.TabIndex = 14
        '
        'tbo_Sign_OffsetDAC3
        '
        Me.tbo_Sign_OffsetDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Sign_OffsetDAC3.Location = New System.Drawing.Point(137, 249)
        Me.tbo_Sign_OffsetDAC3.Name = "tbo_Sign_OffsetDAC3"
        Me.tbo_Sign_OffsetDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Sign_OffsetDAC3.TabIndex = 14
        '
        'tbo_UnitPosition_OffsetDAC3
        '
        Me.tbo_UnitPosition_OffsetDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_OffsetDAC3.Location = New System.Drawing.Point(195, 249)
        Me.tbo_UnitPosition_OffsetDAC3.Name = "tbo_UnitPosition_OffsetDAC3"
        Me.tbo_UnitPosition_OffsetDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_OffsetDAC3.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_OffsetDAC3
        '
        Me.tbo_FirstDecimalPlace_OffsetDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_OffsetDAC3.Location = New System.Drawing.Point(250, 249)
        Me.tbo_FirstDecimalPlace_OffsetDAC3.Name = "tbo_FirstDecimalPlace_OffsetDAC3"
        Me.tbo_FirstDecimalPlace_OffsetDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_OffsetDAC3.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_OffsetDAC3
        '
        Me.tbo_SecondDecimalPlace_OffsetDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_OffsetDAC3.Location = New System.Drawing.Point(279, 249)
        Me.tbo_SecondDecimalPlace_OffsetDAC3.Name = "tbo_SecondDecimalPlace_OffsetDAC3"
        Me.tbo_SecondDecimalPlace_OffsetDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_OffsetDAC3.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_OffsetDAC3
        '
        Me.tbo_ThirdDecimalPlace_OffsetDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_OffsetDAC3.Location = New System.Drawing.Point(308, 249)
        Me.tbo_ThirdDecimalPlace_OffsetDAC3.Name = "tbo_ThirdDecimalPlace_OffsetDAC3"
        Me.tbo_ThirdDecimalPlace_OffsetDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_OffsetDAC3.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_OffsetDAC3
        '
        Me.tbo_FourthDecimalPlace_OffsetDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_OffsetDAC3.Location = New System.Drawing.Point(337, 249)
        Me.tbo_FourthDecimalPlace_OffsetDAC3.Name = "tbo_FourthDecimalPlace_OffsetDAC3"
        Me.tbo_FourthDecimalPlace_OffsetDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_OffsetDAC3.TabIndex = 14
        '
        'lbl_Comma_Desc_OffsetDAC4
        '
        Me.lbl_Comma_Desc_OffsetDAC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_OffsetDAC4.Location = New System.Drawing.Point(230, 363)
        Me.lbl_Comma_Desc_OffsetDAC4.Name = "lbl_Comma_Desc_OffsetDAC4"
        Me.lbl_Comma_Desc_OffsetDAC4.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_OffsetDAC4.TabIndex = 12
        Me.lbl_Comma_Desc_OffsetDAC4.Text = "."
        '
        'btn_DecadeDown_OffsetDAC4
        '
        Me.btn_DecadeDown_OffsetDAC4.Image = CType(resources.GetObject("btn_DecadeDown_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_DecadeDown_OffsetDAC4.Location = New System.Drawing.Point(166, 404)
        Me.btn_DecadeDown_OffsetDAC4.Name = "btn_DecadeDown_OffsetDAC4"
        Me.btn_DecadeDown_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeDown_OffsetDAC4.TabIndex = 13
        Me.btn_DecadeDown_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_DecadeUp_OffsetDAC4
        '
        Me.btn_DecadeUp_OffsetDAC4.Image = CType(resources.GetObject("btn_DecadeUp_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_DecadeUp_OffsetDAC4.Location = New System.Drawing.Point(166, 384)
        Me.btn_DecadeUp_OffsetDAC4.Name = "btn_DecadeUp_OffsetDAC4"
        Me.btn_DecadeUp_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_DecadeUp_OffsetDAC4.TabIndex = 13
        Me.btn_DecadeUp_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionDown_OffsetDAC4
        '
        Me.btn_UnitPositionDown_OffsetDAC4.Image = CType(resources.GetObject("btn_UnitPositionDown_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_OffsetDAC4.Location = New System.Drawing.Point(195, 404)
        Me.btn_UnitPositionDown_OffsetDAC4.Name = "btn_UnitPositionDown_OffsetDAC4"
        Me.btn_UnitPositionDown_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_OffsetDAC4.TabIndex = 13
        Me.btn_UnitPositionDown_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_OffsetDAC4
        '
        Me.btn_UnitPositionUp_OffsetDAC4.Image = CType(resources.GetObject("btn_UnitPositionUp_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_OffsetDAC4.Location = New System.Drawing.Point(195, 384)
        Me.btn_UnitPositionUp_OffsetDAC4.Name = "btn_UnitPositionUp_OffsetDAC4"
        Me.btn_UnitPositionUp_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_OffsetDAC4.TabIndex = 13
        Me.btn_UnitPositionUp_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_OffsetDAC4
        '
        Me.btn_FirstDecimalPlaceDown_OffsetDAC4.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC4.Location = New System.Drawing.Point(250, 404)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC4.Name = "btn_FirstDecimalPlaceDown_OffsetDAC4"
        Me.btn_FirstDecimalPlaceDown_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_OffsetDAC4.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_OffsetDAC4
        '
        Me.btn_FirstDecimalPlaceUp_OffsetDAC4.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC4.Location = New System.Drawing.Point(250, 384)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC4.Name = "btn_FirstDecimalPlaceUp_OffsetDAC4"
        Me.btn_FirstDecimalPlaceUp_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_OffsetDAC4.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_OffsetDAC4
        '
        Me.btn_SecondDecimalPlaceDown_OffsetDAC4.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC4.Location = New System.Drawing.Point(279, 404)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC4.Name = "btn_SecondDecimalPlaceDown_OffsetDAC4"
        Me.btn_SecondDecimalPlaceDown_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_OffsetDAC4.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_OffsetDAC4
        '
        Me.btn_SecondDecimalPlaceUp_OffsetDAC4.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC4.Location = New System.Drawing.Point(279, 384)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC4.Name = "btn_SecondDecimalPlaceUp_OffsetDAC4"
        Me.btn_SecondDecimalPlaceUp_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_OffsetDAC4.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_OffsetDAC4
        '
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC4.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC4.Location = New System.Drawing.Point(308, 404)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC4.Name = "btn_ThirdDecimalPlaceDown_OffsetDAC4"
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC4.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_OffsetDAC4
        '
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC4.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC4.Location = New System.Drawing.Point(308, 384)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC4.Name = "btn_ThirdDecimalPlaceUp_OffsetDAC4"
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC4.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_OffsetDAC4
        '
        Me.btn_FourthDecimalPlaceDown_OffsetDAC4.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC4.Location = New System.Drawing.Point(337, 404)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC4.Name = "btn_FourthDecimalPlaceDown_OffsetDAC4"
        Me.btn_FourthDecimalPlaceDown_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_OffsetDAC4.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_OffsetDAC4
        '
        Me.btn_FourthDecimalPlaceUp_OffsetDAC4.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_OffsetDAC4.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC4.Location = New System.Drawing.Point(337, 384)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC4.Name = "btn_FourthDecimalPlaceUp_OffsetDAC4"
        Me.btn_FourthDecimalPlaceUp_OffsetDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_OffsetDAC4.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_OffsetDAC4.UseVisualStyleBackColor = True
        '
        'tbo_Decade_OffsetDAC4
        '
        Me.tbo_Decade_OffsetDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Decade_OffsetDAC4.Location = New System.Drawing.Point(166, 341)
        Me.tbo_Decade_OffsetDAC4.Name = "tbo_Decade_OffsetDAC4"
        Me.tbo_Decade_OffsetDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Decade_OffsetDAC4.TabIndex = 14
        '
        'tbo_Sign_OffsetDAC4
        '
        Me.tbo_Sign_OffsetDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Sign_OffsetDAC4.Location = New System.Drawing.Point(137, 341)
        Me.tbo_Sign_OffsetDAC4.Name = "tbo_Sign_OffsetDAC4"
        Me.tbo_Sign_OffsetDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_Sign_OffsetDAC4.TabIndex = 14
        '
        'tbo_UnitPosition_OffsetDAC4
        '
        Me.tbo_UnitPosition_OffsetDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_OffsetDAC4.Location = New System.Drawing.Point(195, 341)
        Me.tbo_UnitPosition_OffsetDAC4.Name = "tbo_UnitPosition_OffsetDAC4"
        Me.tbo_UnitPosition_OffsetDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_OffsetDAC4.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_OffsetDAC4
        '
        Me.tbo_FirstDecimalPlace_OffsetDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_OffsetDAC4.Location = New System.Drawing.Point(250, 341)
        Me.tbo_FirstDecimalPlace_OffsetDAC4.Name = "tbo_FirstDecimalPlace_OffsetDAC4"
        Me.tbo_FirstDecimalPlace_OffsetDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_OffsetDAC4.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_OffsetDAC4
        '
        Me.tbo_SecondDecimalPlace_OffsetDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_OffsetDAC4.Location = New System.Drawing.Point(279, 341)
        Me.tbo_SecondDecimalPlace_OffsetDAC4.Name = "tbo_SecondDecimalPlace_OffsetDAC4"
        Me.tbo_SecondDecimalPlace_OffsetDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_OffsetDAC4.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_OffsetDAC4
        '
        Me.tbo_ThirdDecimalPlace_OffsetDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_OffsetDAC4.Location = New System.Drawing.Point(308, 341)
        Me.tbo_ThirdDecimalPlace_OffsetDAC4.Name = "tbo_ThirdDecimalPlace_OffsetDAC4"
        Me.tbo_ThirdDecimalPlace_OffsetDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_OffsetDAC4.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_OffsetDAC4
        '
        Me.tbo_FourthDecimalPlace_OffsetDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_OffsetDAC4.Location = New System.Drawing.Point(337, 341)
        Me.tbo_FourthDecimalPlace_OffsetDAC4.Name = "tbo_FourthDecimalPlace_OffsetDAC4"
        Me.tbo_FourthDecimalPlace_OffsetDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_OffsetDAC4.TabIndex = 14
        '
        'lbl_Comma_Desc_GainDAC1
        '
        Me.lbl_Comma_Desc_GainDAC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_GainDAC1.Location = New System.Drawing.Point(455, 87)
        Me.lbl_Comma_Desc_GainDAC1.Name = "lbl_Comma_Desc_GainDAC1"
        Me.lbl_Comma_Desc_GainDAC1.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_GainDAC1.TabIndex = 12
        Me.lbl_Comma_Desc_GainDAC1.Text = "."
        '
        'lbl_Comma_Desc_GainDAC2
        '
        Me.lbl_Comma_Desc_GainDAC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_GainDAC2.Location = New System.Drawing.Point(455, 179)
        Me.lbl_Comma_Desc_GainDAC2.Name = "lbl_Comma_Desc_GainDAC2"
        Me.lbl_Comma_Desc_GainDAC2.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_GainDAC2.TabIndex = 12
        Me.lbl_Comma_Desc_GainDAC2.Text = "."
        '
        'lbl_Comma_Desc_GainDAC3
        '
        Me.lbl_Comma_Desc_GainDAC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_GainDAC3.Location = New System.Drawing.Point(455, 271)
        Me.lbl_Comma_Desc_GainDAC3.Name = "lbl_Comma_Desc_GainDAC3"
        Me.lbl_Comma_Desc_GainDAC3.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_GainDAC3.TabIndex = 12
        Me.lbl_Comma_Desc_GainDAC3.Text = "."
        '
        'lbl_Comma_Desc_GainDAC4
        '
        Me.lbl_Comma_Desc_GainDAC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comma_Desc_GainDAC4.Location = New System.Drawing.Point(455, 363)
        Me.lbl_Comma_Desc_GainDAC4.Name = "lbl_Comma_Desc_GainDAC4"
        Me.lbl_Comma_Desc_GainDAC4.Size = New System.Drawing.Size(17, 44)
        Me.lbl_Comma_Desc_GainDAC4.TabIndex = 12
        Me.lbl_Comma_Desc_GainDAC4.Text = "."
        '
        'btn_UnitPositionDown_GainDAC1
        '
        Me.btn_UnitPositionDown_GainDAC1.Image = CType(resources.GetObject("btn_UnitPositionDown_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_GainDAC1.Location = New System.Drawing.Point(420, 128)
        Me.btn_UnitPositionDown_GainDAC1.Name = "btn_UnitPositionDown_GainDAC1"
        Me.btn_UnitPositionDown_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_GainDAC1.TabIndex = 13
        Me.btn_UnitPositionDown_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_GainDAC1
        '
        Me.btn_UnitPositionUp_GainDAC1.Image = CType(resources.GetObject("btn_UnitPositionUp_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_GainDAC1.Location = New System.Drawing.Point(420, 108)
        Me.btn_UnitPositionUp_GainDAC1.Name = "btn_UnitPositionUp_GainDAC1"
        Me.btn_UnitPositionUp_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_GainDAC1.TabIndex = 13
        Me.btn_UnitPositionUp_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionDown_GainDAC2
        '
        Me.btn_UnitPositionDown_GainDAC2.Image = CType(resources.GetObject("btn_UnitPositionDown_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_GainDAC2.Location = New System.Drawing.Point(420, 220)
        Me.btn_UnitPositionDown_GainDAC2.Name = "btn_UnitPositionDown_GainDAC2"
        Me.btn_UnitPositionDown_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_GainDAC2.TabIndex = 13
        Me.btn_UnitPositionDown_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_GainDAC1
        '
        Me.btn_FirstDecimalPlaceDown_GainDAC1.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_GainDAC1.Location = New System.Drawing.Point(475, 128)
        Me.btn_FirstDecimalPlaceDown_GainDAC1.Name = "btn_FirstDecimalPlaceDown_GainDAC1"
        Me.btn_FirstDecimalPlaceDown_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_GainDAC1.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionDown_GainDAC3
        '
        Me.btn_UnitPositionDown_GainDAC3.Image = CType(resources.GetObject("btn_UnitPositionDown_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_GainDAC3.Location = New System.Drawing.Point(420, 312)
        Me.btn_UnitPositionDown_GainDAC3.Name = "btn_UnitPositionDown_GainDAC3"
        Me.btn_UnitPositionDown_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_GainDAC3.TabIndex = 13
        Me.btn_UnitPositionDown_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_GainDAC2
        '
        Me.btn_UnitPositionUp_GainDAC2.Image = CType(resources.GetObject("btn_UnitPositionUp_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_GainDAC2.Location = New System.Drawing.Point(420, 200)
        Me.btn_UnitPositionUp_GainDAC2.Name = "btn_UnitPositionUp_GainDAC2"
        Me.btn_UnitPositionUp_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_GainDAC2.TabIndex = 13
        Me.btn_UnitPositionUp_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionDown_GainDAC4
        '
        Me.btn_UnitPositionDown_GainDAC4.Image = CType(resources.GetObject("btn_UnitPositionDown_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_UnitPositionDown_GainDAC4.Location = New System.Drawing.Point(420, 404)
        Me.btn_UnitPositionDown_GainDAC4.Name = "btn_UnitPositionDown_GainDAC4"
        Me.btn_UnitPositionDown_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionDown_GainDAC4.TabIndex = 13
        Me.btn_UnitPositionDown_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_GainDAC1
        '
        Me.btn_FirstDecimalPlaceUp_GainDAC1.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_GainDAC1.Location = New System.Drawing.Point(475, 108)
        Me.btn_FirstDecimalPlaceUp_GainDAC1.Name = "btn_FirstDecimalPlaceUp_GainDAC1"
        Me.btn_FirstDecimalPlaceUp_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_GainDAC1.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_GainDAC3
        '
        Me.btn_UnitPositionUp_GainDAC3.Image = CType(resources.GetObject("btn_UnitPositionUp_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_GainDAC3.Location = New System.Drawing.Point(420, 292)
        Me.btn_UnitPositionUp_GainDAC3.Name = "btn_UnitPositionUp_GainDAC3"
        Me.btn_UnitPositionUp_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_GainDAC3.TabIndex = 13
        Me.btn_UnitPositionUp_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_GainDAC2
        '
        Me.btn_FirstDecimalPlaceDown_GainDAC2.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_GainDAC2.Location = New System.Drawing.Point(475, 220)
        Me.btn_FirstDecimalPlaceDown_GainDAC2.Name = "btn_FirstDecimalPlaceDown_GainDAC2"
        Me.btn_FirstDecimalPlaceDown_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_GainDAC2.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_UnitPositionUp_GainDAC4
        '
        Me.btn_UnitPositionUp_GainDAC4.Image = CType(resources.GetObject("btn_UnitPositionUp_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_UnitPositionUp_GainDAC4.Location = New System.Drawing.Point(420, 384)
        Me.btn_UnitPositionUp_GainDAC4.Name = "btn_UnitPositionUp_GainDAC4"
        Me.btn_UnitPositionUp_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_UnitPositionUp_GainDAC4.TabIndex = 13
        Me.btn_UnitPositionUp_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_GainDAC1
        '
        Me.btn_SecondDecimalPlaceDown_GainDAC1.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_GainDAC1.Location = New System.Drawing.Point(504, 128)
        Me.btn_SecondDecimalPlaceDown_GainDAC1.Name = "btn_SecondDecimalPlaceDown_GainDAC1"
        Me.btn_SecondDecimalPlaceDown_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_GainDAC1.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_GainDAC3
        '
        Me.btn_FirstDecimalPlaceDown_GainDAC3.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_GainDAC3.Location = New System.Drawing.Point(475, 312)
        Me.btn_FirstDecimalPlaceDown_GainDAC3.Name = "btn_FirstDecimalPlaceDown_GainDAC3"
        Me.btn_FirstDecimalPlaceDown_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_GainDAC3.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_GainDAC2
        '
        Me.btn_FirstDecimalPlaceUp_GainDAC2.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_GainDAC2.Location = New System.Drawing.Point(475, 200)
        Me.btn_FirstDecimalPlaceUp_GainDAC2.Name = "btn_FirstDecimalPlaceUp_GainDAC2"
        Me.btn_FirstDecimalPlaceUp_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_GainDAC2.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceDown_GainDAC4
        '
        Me.btn_FirstDecimalPlaceDown_GainDAC4.Image = CType(resources.GetObject("btn_FirstDecimalPlaceDown_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceDown_GainDAC4.Location = New System.Drawing.Point(475, 404)
        Me.btn_FirstDecimalPlaceDown_GainDAC4.Name = "btn_FirstDecimalPlaceDown_GainDAC4"
        Me.btn_FirstDecimalPlaceDown_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceDown_GainDAC4.TabIndex = 13
        Me.btn_FirstDecimalPlaceDown_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_GainDAC1
        '
        Me.btn_SecondDecimalPlaceUp_GainDAC1.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_GainDAC1.Location = New System.Drawing.Point(504, 108)
        Me.btn_SecondDecimalPlaceUp_GainDAC1.Name = "btn_SecondDecimalPlaceUp_GainDAC1"
        Me.btn_SecondDecimalPlaceUp_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_GainDAC1.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_GainDAC3
        '
        Me.btn_FirstDecimalPlaceUp_GainDAC3.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_GainDAC3.Location = New System.Drawing.Point(475, 292)
        Me.btn_FirstDecimalPlaceUp_GainDAC3.Name = "btn_FirstDecimalPlaceUp_GainDAC3"
        Me.btn_FirstDecimalPlaceUp_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_GainDAC3.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_GainDAC2
        '
        Me.btn_SecondDecimalPlaceDown_GainDAC2.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_GainDAC2.Location = New System.Drawing.Point(504, 220)
        Me.btn_SecondDecimalPlaceDown_GainDAC2.Name = "btn_SecondDecimalPlaceDown_GainDAC2"
        Me.btn_SecondDecimalPlaceDown_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_GainDAC2.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_FirstDecimalPlaceUp_GainDAC4
        '
        Me.btn_FirstDecimalPlaceUp_GainDAC4.Image = CType(resources.GetObject("btn_FirstDecimalPlaceUp_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_FirstDecimalPlaceUp_GainDAC4.Location = New System.Drawing.Point(475, 384)
        Me.btn_FirstDecimalPlaceUp_GainDAC4.Name = "btn_FirstDecimalPlaceUp_GainDAC4"
        Me.btn_FirstDecimalPlaceUp_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FirstDecimalPlaceUp_GainDAC4.TabIndex = 13
        Me.btn_FirstDecimalPlaceUp_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_GainDAC1
        '
        Me.btn_ThirdDecimalPlaceDown_GainDAC1.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_GainDAC1.Location = New System.Drawing.Point(533, 128)
        Me.btn_ThirdDecimalPlaceDown_GainDAC1.Name = "btn_ThirdDecimalPlaceDown_GainDAC1"
        Me.btn_ThirdDecimalPlaceDown_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_GainDAC1.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_GainDAC3
        '
        Me.btn_SecondDecimalPlaceDown_GainDAC3.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_GainDAC3.Location = New System.Drawing.Point(504, 312)
        Me.btn_SecondDecimalPlaceDown_GainDAC3.Name = "btn_SecondDecimalPlaceDown_GainDAC3"
        Me.btn_SecondDecimalPlaceDown_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_GainDAC3.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_GainDAC2
        '
        Me.btn_SecondDecimalPlaceUp_GainDAC2.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_GainDAC2.Location = New System.Drawing.Point(504, 200)
        Me.btn_SecondDecimalPlaceUp_GainDAC2.Name = "btn_SecondDecimalPlaceUp_GainDAC2"
        Me.btn_SecondDecimalPlaceUp_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_GainDAC2.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceDown_GainDAC4
        '
        Me.btn_SecondDecimalPlaceDown_GainDAC4.Image = CType(resources.GetObject("btn_SecondDecimalPlaceDown_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceDown_GainDAC4.Location = New System.Drawing.Point(504, 404)
        Me.btn_SecondDecimalPlaceDown_GainDAC4.Name = "btn_SecondDecimalPlaceDown_GainDAC4"
        Me.btn_SecondDecimalPlaceDown_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceDown_GainDAC4.TabIndex = 13
        Me.btn_SecondDecimalPlaceDown_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_GainDAC1
        '
        Me.btn_ThirdDecimalPlaceUp_GainDAC1.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_GainDAC1.Location = New System.Drawing.Point(533, 108)
        Me.btn_ThirdDecimalPlaceUp_GainDAC1.Name = "btn_ThirdDecimalPlaceUp_GainDAC1"
        Me.btn_ThirdDecimalPlaceUp_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_GainDAC1.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_GainDAC3
        '
        Me.btn_SecondDecimalPlaceUp_GainDAC3.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_GainDAC3.Location = New System.Drawing.Point(504, 292)
        Me.btn_SecondDecimalPlaceUp_GainDAC3.Name = "btn_SecondDecimalPlaceUp_GainDAC3"
        Me.btn_SecondDecimalPlaceUp_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_GainDAC3.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_GainDAC2
        '
        Me.btn_ThirdDecimalPlaceDown_GainDAC2.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_GainDAC2.Location = New System.Drawing.Point(533, 220)
        Me.btn_ThirdDecimalPlaceDown_GainDAC2.Name = "btn_ThirdDecimalPlaceDown_GainDAC2"
        Me.btn_ThirdDecimalPlaceDown_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_GainDAC2.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_SecondDecimalPlaceUp_GainDAC4
        '
        Me.btn_SecondDecimalPlaceUp_GainDAC4.Image = CType(resources.GetObject("btn_SecondDecimalPlaceUp_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_SecondDecimalPlaceUp_GainDAC4.Location = New System.Drawing.Point(504, 384)
        Me.btn_SecondDecimalPlaceUp_GainDAC4.Name = "btn_SecondDecimalPlaceUp_GainDAC4"
        Me.btn_SecondDecimalPlaceUp_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_SecondDecimalPlaceUp_GainDAC4.TabIndex = 13
        Me.btn_SecondDecimalPlaceUp_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_GainDAC1
        '
        Me.btn_FourthDecimalPlaceDown_GainDAC1.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_GainDAC1.Location = New System.Drawing.Point(562, 128)
        Me.btn_FourthDecimalPlaceDown_GainDAC1.Name = "btn_FourthDecimalPlaceDown_GainDAC1"
        Me.btn_FourthDecimalPlaceDown_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_GainDAC1.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_GainDAC3
        '
        Me.btn_ThirdDecimalPlaceDown_GainDAC3.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_GainDAC3.Location = New System.Drawing.Point(533, 312)
        Me.btn_ThirdDecimalPlaceDown_GainDAC3.Name = "btn_ThirdDecimalPlaceDown_GainDAC3"
        Me.btn_ThirdDecimalPlaceDown_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_GainDAC3.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_GainDAC2
        '
        Me.btn_ThirdDecimalPlaceUp_GainDAC2.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_GainDAC2.Location = New System.Drawing.Point(533, 200)
        Me.btn_ThirdDecimalPlaceUp_GainDAC2.Name = "btn_ThirdDecimalPlaceUp_GainDAC2"
        Me.btn_ThirdDecimalPlaceUp_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_GainDAC2.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceDown_GainDAC4
        '
        Me.btn_ThirdDecimalPlaceDown_GainDAC4.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceDown_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceDown_GainDAC4.Location = New System.Drawing.Point(533, 404)
        Me.btn_ThirdDecimalPlaceDown_GainDAC4.Name = "btn_ThirdDecimalPlaceDown_GainDAC4"
        Me.btn_ThirdDecimalPlaceDown_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceDown_GainDAC4.TabIndex = 13
        Me.btn_ThirdDecimalPlaceDown_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_GainDAC1
        '
        Me.btn_FourthDecimalPlaceUp_GainDAC1.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_GainDAC1.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_GainDAC1.Location = New System.Drawing.Point(562, 108)
        Me.btn_FourthDecimalPlaceUp_GainDAC1.Name = "btn_FourthDecimalPlaceUp_GainDAC1"
        Me.btn_FourthDecimalPlaceUp_GainDAC1.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_GainDAC1.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_GainDAC1.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_GainDAC3
        '
        Me.btn_ThirdDecimalPlaceUp_GainDAC3.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_GainDAC3.Location = New System.Drawing.Point(533, 292)
        Me.btn_ThirdDecimalPlaceUp_GainDAC3.Name = "btn_ThirdDecimalPlaceUp_GainDAC3"
        Me.btn_ThirdDecimalPlaceUp_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_GainDAC3.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_GainDAC2
        '
        Me.btn_FourthDecimalPlaceDown_GainDAC2.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_GainDAC2.Location = New System.Drawing.Point(562, 220)
        Me.btn_FourthDecimalPlaceDown_GainDAC2.Name = "btn_FourthDecimalPlaceDown_GainDAC2"
        Me.btn_FourthDecimalPlaceDown_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_GainDAC2.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_ThirdDecimalPlaceUp_GainDAC4
        '
        Me.btn_ThirdDecimalPlaceUp_GainDAC4.Image = CType(resources.GetObject("btn_ThirdDecimalPlaceUp_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_ThirdDecimalPlaceUp_GainDAC4.Location = New System.Drawing.Point(533, 384)
        Me.btn_ThirdDecimalPlaceUp_GainDAC4.Name = "btn_ThirdDecimalPlaceUp_GainDAC4"
        Me.btn_ThirdDecimalPlaceUp_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_ThirdDecimalPlaceUp_GainDAC4.TabIndex = 13
        Me.btn_ThirdDecimalPlaceUp_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_GainDAC3
        '
        Me.btn_FourthDecimalPlaceDown_GainDAC3.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_GainDAC3.Location = New System.Drawing.Point(562, 312)
        Me.btn_FourthDecimalPlaceDown_GainDAC3.Name = "btn_FourthDecimalPlaceDown_GainDAC3"
        Me.btn_FourthDecimalPlaceDown_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_GainDAC3.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_GainDAC2
        '
        Me.btn_FourthDecimalPlaceUp_GainDAC2.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_GainDAC2.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_GainDAC2.Location = New System.Drawing.Point(562, 200)
        Me.btn_FourthDecimalPlaceUp_GainDAC2.Name = "btn_FourthDecimalPlaceUp_GainDAC2"
        Me.btn_FourthDecimalPlaceUp_GainDAC2.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_GainDAC2.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_GainDAC2.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceDown_GainDAC4
        '
        Me.btn_FourthDecimalPlaceDown_GainDAC4.Image = CType(resources.GetObject("btn_FourthDecimalPlaceDown_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceDown_GainDAC4.Location = New System.Drawing.Point(562, 404)
        Me.btn_FourthDecimalPlaceDown_GainDAC4.Name = "btn_FourthDecimalPlaceDown_GainDAC4"
        Me.btn_FourthDecimalPlaceDown_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceDown_GainDAC4.TabIndex = 13
        Me.btn_FourthDecimalPlaceDown_GainDAC4.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_GainDAC3
        '
        Me.btn_FourthDecimalPlaceUp_GainDAC3.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_GainDAC3.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_GainDAC3.Location = New System.Drawing.Point(562, 292)
        Me.btn_FourthDecimalPlaceUp_GainDAC3.Name = "btn_FourthDecimalPlaceUp_GainDAC3"
        Me.btn_FourthDecimalPlaceUp_GainDAC3.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_GainDAC3.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_GainDAC3.UseVisualStyleBackColor = True
        '
        'btn_FourthDecimalPlaceUp_GainDAC4
        '
        Me.btn_FourthDecimalPlaceUp_GainDAC4.Image = CType(resources.GetObject("btn_FourthDecimalPlaceUp_GainDAC4.Image"), System.Drawing.Image)
        Me.btn_FourthDecimalPlaceUp_GainDAC4.Location = New System.Drawing.Point(562, 384)
        Me.btn_FourthDecimalPlaceUp_GainDAC4.Name = "btn_FourthDecimalPlaceUp_GainDAC4"
        Me.btn_FourthDecimalPlaceUp_GainDAC4.Size = New System.Drawing.Size(30, 23)
        Me.btn_FourthDecimalPlaceUp_GainDAC4.TabIndex = 13
        Me.btn_FourthDecimalPlaceUp_GainDAC4.UseVisualStyleBackColor = True
        '
        'tbo_UnitPosition_GainDAC1
        '
        Me.tbo_UnitPosition_GainDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_GainDAC1.Location = New System.Drawing.Point(420, 65)
        Me.tbo_UnitPosition_GainDAC1.Name = "tbo_UnitPosition_GainDAC1"
        Me.tbo_UnitPosition_GainDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_GainDAC1.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_GainDAC1
        '
        Me.tbo_FirstDecimalPlace_GainDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_GainDAC1.Location = New System.Drawing.Point(475, 65)
        Me.tbo_FirstDecimalPlace_GainDAC1.Name = "tbo_FirstDecimalPlace_GainDAC1"
        Me.tbo_FirstDecimalPlace_GainDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_GainDAC1.TabIndex = 14
        '
        'tbo_UnitPosition_GainDAC2
        '
        Me.tbo_UnitPosition_GainDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_GainDAC2.Location = New System.Drawing.Point(420, 157)
        Me.tbo_UnitPosition_GainDAC2.Name = "tbo_UnitPosition_GainDAC2"
        Me.tbo_UnitPosition_GainDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_GainDAC2.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_GainDAC1
        '
        Me.tbo_SecondDecimalPlace_GainDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_GainDAC1.Location = New System.Drawing.Point(504, 65)
        Me.tbo_SecondDecimalPlace_GainDAC1.Name = "tbo_SecondDecimalPlace_GainDAC1"
        Me.tbo_SecondDecimalPlace_GainDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_GainDAC1.TabIndex = 14
        '
        'tbo_UnitPosition_GainDAC3
        '
        Me.tbo_UnitPosition_GainDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_GainDAC3.Location = New System.Drawing.Point(420, 249)
        Me.tbo_UnitPosition_GainDAC3.Name = "tbo_UnitPosition_GainDAC3"
        Me.tbo_UnitPosition_GainDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_GainDAC3.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_GainDAC2
        '
        Me.tbo_FirstDecimalPlace_GainDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_GainDAC2.Location = New System.Drawing.Point(475, 157)
        Me.tbo_FirstDecimalPlace_GainDAC2.Name = "tbo_FirstDecimalPlace_GainDAC2"
        Me.tbo_FirstDecimalPlace_GainDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_GainDAC2.TabIndex = 14
        '
        'tbo_UnitPosition_GainDAC4
        '
        Me.tbo_UnitPosition_GainDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_UnitPosition_GainDAC4.Location = New System.Drawing.Point(420, 341)
        Me.tbo_UnitPosition_GainDAC4.Name = "tbo_UnitPosition_GainDAC4"
        Me.tbo_UnitPosition_GainDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_UnitPosition_GainDAC4.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_GainDAC1
        '
        Me.tbo_ThirdDecimalPlace_GainDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_GainDAC1.Location = New System.Drawing.Point(533, 65)
        Me.tbo_ThirdDecimalPlace_GainDAC1.Name = "tbo_ThirdDecimalPlace_GainDAC1"
        Me.tbo_ThirdDecimalPlace_GainDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_GainDAC1.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_GainDAC3
        '
        Me.tbo_FirstDecimalPlace_GainDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_GainDAC3.Location = New System.Drawing.Point(475, 249)
        Me.tbo_FirstDecimalPlace_GainDAC3.Name = "tbo_FirstDecimalPlace_GainDAC3"
        Me.tbo_FirstDecimalPlace_GainDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_GainDAC3.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_GainDAC2
        '
        Me.tbo_SecondDecimalPlace_GainDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_GainDAC2.Location = New System.Drawing.Point(504, 157)
        Me.tbo_SecondDecimalPlace_GainDAC2.Name = "tbo_SecondDecimalPlace_GainDAC2"
        Me.tbo_SecondDecimalPlace_GainDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_GainDAC2.TabIndex = 14
        '
        'tbo_FirstDecimalPlace_GainDAC4
        '
        Me.tbo_FirstDecimalPlace_GainDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FirstDecimalPlace_GainDAC4.Location = New System.Drawing.Point(475, 341)
        Me.tbo_FirstDecimalPlace_GainDAC4.Name = "tbo_FirstDecimalPlace_GainDAC4"
        Me.tbo_FirstDecimalPlace_GainDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FirstDecimalPlace_GainDAC4.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_GainDAC1
        '
        Me.tbo_FourthDecimalPlace_GainDAC1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_GainDAC1.Location = New System.Drawing.Point(562, 65)
        Me.tbo_FourthDecimalPlace_GainDAC1.Name = "tbo_FourthDecimalPlace_GainDAC1"
        Me.tbo_FourthDecimalPlace_GainDAC1.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_GainDAC1.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_GainDAC3
        '
        Me.tbo_SecondDecimalPlace_GainDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_GainDAC3.Location = New System.Drawing.Point(504, 249)
        Me.tbo_SecondDecimalPlace_GainDAC3.Name = "tbo_SecondDecimalPlace_GainDAC3"
        Me.tbo_SecondDecimalPlace_GainDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_GainDAC3.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_GainDAC2
        '
        Me.tbo_ThirdDecimalPlace_GainDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_GainDAC2.Location = New System.Drawing.Point(533, 157)
        Me.tbo_ThirdDecimalPlace_GainDAC2.Name = "tbo_ThirdDecimalPlace_GainDAC2"
        Me.tbo_ThirdDecimalPlace_GainDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_GainDAC2.TabIndex = 14
        '
        'tbo_SecondDecimalPlace_GainDAC4
        '
        Me.tbo_SecondDecimalPlace_GainDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SecondDecimalPlace_GainDAC4.Location = New System.Drawing.Point(504, 341)
        Me.tbo_SecondDecimalPlace_GainDAC4.Name = "tbo_SecondDecimalPlace_GainDAC4"
        Me.tbo_SecondDecimalPlace_GainDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_SecondDecimalPlace_GainDAC4.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_GainDAC2
        '
        Me.tbo_FourthDecimalPlace_GainDAC2.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_GainDAC2.Location = New System.Drawing.Point(562, 157)
        Me.tbo_FourthDecimalPlace_GainDAC2.Name = "tbo_FourthDecimalPlace_GainDAC2"
        Me.tbo_FourthDecimalPlace_GainDAC2.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_GainDAC2.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_GainDAC3
        '
        Me.tbo_ThirdDecimalPlace_GainDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_GainDAC3.Location = New System.Drawing.Point(533, 249)
        Me.tbo_ThirdDecimalPlace_GainDAC3.Name = "tbo_ThirdDecimalPlace_GainDAC3"
        Me.tbo_ThirdDecimalPlace_GainDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_GainDAC3.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_GainDAC3
        '
        Me.tbo_FourthDecimalPlace_GainDAC3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_GainDAC3.Location = New System.Drawing.Point(562, 249)
        Me.tbo_FourthDecimalPlace_GainDAC3.Name = "tbo_FourthDecimalPlace_GainDAC3"
        Me.tbo_FourthDecimalPlace_GainDAC3.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_GainDAC3.TabIndex = 14
        '
        'tbo_ThirdDecimalPlace_GainDAC4
        '
        Me.tbo_ThirdDecimalPlace_GainDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ThirdDecimalPlace_GainDAC4.Location = New System.Drawing.Point(533, 341)
        Me.tbo_ThirdDecimalPlace_GainDAC4.Name = "tbo_ThirdDecimalPlace_GainDAC4"
        Me.tbo_ThirdDecimalPlace_GainDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_ThirdDecimalPlace_GainDAC4.TabIndex = 14
        '
        'tbo_FourthDecimalPlace_GainDAC4
        '
        Me.tbo_FourthDecimalPlace_GainDAC4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_FourthDecimalPlace_GainDAC4.Location = New System.Drawing.Point(562, 341)
        Me.tbo_FourthDecimalPlace_GainDAC4.Name = "tbo_FourthDecimalPlace_GainDAC4"
        Me.tbo_FourthDecimalPlace_GainDAC4.Size = New System.Drawing.Size(30, 44)
        Me.tbo_FourthDecimalPlace_GainDAC4.TabIndex = 14
        '
        'lbl_OffsetHeadLine
        '
        Me.lbl_OffsetHeadLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OffsetHeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OffsetHeadLine.Location = New System.Drawing.Point(137, 43)
        Me.lbl_OffsetHeadLine.Name = "lbl_OffsetHeadLine"
        Me.lbl_OffsetHeadLine.Size = New System.Drawing.Size(230, 1)
        Me.lbl_OffsetHeadLine.TabIndex = 9
        '
        'lbl_GainHeadLine
        '
        Me.lbl_GainHeadLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GainHeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GainHeadLine.Location = New System.Drawing.Point(420, 43)
        Me.lbl_GainHeadLine.Name = "lbl_GainHeadLine"
        Me.lbl_GainHeadLine.Size = New System.Drawing.Size(172, 1)
        Me.lbl_GainHeadLine.TabIndex = 15
        '
        'chk_AutoAdoptChanges
        '
        Me.chk_AutoAdoptChanges.AutoSize = True
        Me.chk_AutoAdoptChanges.Location = New System.Drawing.Point(137, 11)
        Me.chk_AutoAdoptChanges.Name = "chk_AutoAdoptChanges"
        Me.chk_AutoAdoptChanges.Size = New System.Drawing.Size(382, 17)
        Me.chk_AutoAdoptChanges.TabIndex = 16
        Me.chk_AutoAdoptChanges.Text = "When the window is closed, changes are automatically adopted in the form."
        Me.chk_AutoAdoptChanges.UseVisualStyleBackColor = True
        '
        'lbl_Desc_Connection_DAC1
        '
        Me.lbl_Desc_Connection_DAC1.AutoSize = True
        Me.lbl_Desc_Connection_DAC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_Connection_DAC1.Location = New System.Drawing.Point(84, 75)
        Me.lbl_Desc_Connection_DAC1.Name = "lbl_Desc_Connection_DAC1"
        Me.lbl_Desc_Connection_DAC1.Size = New System.Drawing.Size(47, 25)
        Me.lbl_Desc_Connection_DAC1.TabIndex = 9
        Me.lbl_Desc_Connection_DAC1.Text = "(X-)"
        '
        'lbl_Desc_Connection_DAC2
        '
        Me.lbl_Desc_Connection_DAC2.AutoSize = True
        Me.lbl_Desc_Connection_DAC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_Connection_DAC2.Location = New System.Drawing.Point(84, 167)
        Me.lbl_Desc_Connection_DAC2.Name = "lbl_Desc_Connection_DAC2"
        Me.lbl_Desc_Connection_DAC2.Size = New System.Drawing.Size(47, 25)
        Me.lbl_Desc_Connection_DAC2.TabIndex = 9
        Me.lbl_Desc_Connection_DAC2.Text = "(X-)"
        '
        'lbl_Desc_Connection_DAC3
        '
        Me.lbl_Desc_Connection_DAC3.AutoSize = True
        Me.lbl_Desc_Connection_DAC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_Connection_DAC3.Location = New System.Drawing.Point(84, 259)
        Me.lbl_Desc_Connection_DAC3.Name = "lbl_Desc_Connection_DAC3"
        Me.lbl_Desc_Connection_DAC3.Size = New System.Drawing.Size(47, 25)
        Me.lbl_Desc_Connection_DAC3.TabIndex = 9
        Me.lbl_Desc_Connection_DAC3.Text = "(X-)"
        '
        'lbl_Desc_Connection_DAC4
        '
        Me.lbl_Desc_Connection_DAC4.AutoSize = True
        Me.lbl_Desc_Connection_DAC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Desc_Connection_DAC4.Location = New System.Drawing.Point(84, 351)
        Me.lbl_Desc_Connection_DAC4.Name = "lbl_Desc_Connection_DAC4"
        Me.lbl_Desc_Connection_DAC4.Size = New System.Drawing.Size(47, 25)
        Me.lbl_Desc_Connection_DAC4.TabIndex = 9
        Me.lbl_Desc_Connection_DAC4.Text = "(X-)"
        '
        'frm_ConvenientDACSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 437)
        Me.Controls.Add(Me.chk_AutoAdoptChanges)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_GainDAC4)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_OffsetDAC4)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_GainDAC4)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_OffsetDAC4)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_GainDAC3)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_OffsetDAC3)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_GainDAC3)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_OffsetDAC3)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_GainDAC2)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_OffsetDAC2)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_GainDAC4)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_OffsetDAC4)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_GainDAC2)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_OffsetDAC2)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_GainDAC3)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_OffsetDAC3)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_GainDAC1)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_GainDAC4)
        Me.Controls.Add(Me.tbo_FourthDecimalPlace_OffsetDAC1)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_GainDAC2)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_OffsetDAC4)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_GainDAC3)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_OffsetDAC2)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_GainDAC1)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_OffsetDAC3)
        Me.Controls.Add(Me.tbo_UnitPosition_GainDAC4)
        Me.Controls.Add(Me.tbo_ThirdDecimalPlace_OffsetDAC1)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_GainDAC2)
        Me.Controls.Add(Me.tbo_UnitPosition_OffsetDAC4)
        Me.Controls.Add(Me.tbo_UnitPosition_GainDAC3)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_OffsetDAC2)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_GainDAC1)
        Me.Controls.Add(Me.tbo_UnitPosition_OffsetDAC3)
        Me.Controls.Add(Me.tbo_SecondDecimalPlace_OffsetDAC1)
        Me.Controls.Add(Me.tbo_UnitPosition_GainDAC2)
        Me.Controls.Add(Me.tbo_Sign_OffsetDAC4)
        Me.Controls.Add(Me.tbo_UnitPosition_OffsetDAC2)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_GainDAC1)
        Me.Controls.Add(Me.tbo_Sign_OffsetDAC3)
        Me.Controls.Add(Me.tbo_FirstDecimalPlace_OffsetDAC1)
        Me.Controls.Add(Me.tbo_Decade_OffsetDAC4)
        Me.Controls.Add(Me.tbo_Sign_OffsetDAC2)
        Me.Controls.Add(Me.tbo_UnitPosition_GainDAC1)
        Me.Controls.Add(Me.tbo_Decade_OffsetDAC3)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_GainDAC4)
        Me.Controls.Add(Me.tbo_UnitPosition_OffsetDAC1)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_OffsetDAC4)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_GainDAC3)
        Me.Controls.Add(Me.tbo_Decade_OffsetDAC2)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_OffsetDAC3)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_GainDAC4)
        Me.Controls.Add(Me.tbo_Sign_OffsetDAC1)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_GainDAC2)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_OffsetDAC4)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_GainDAC3)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_OffsetDAC2)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_OffsetDAC3)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_GainDAC4)
        Me.Controls.Add(Me.tbo_Decade_OffsetDAC1)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_GainDAC2)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_OffsetDAC4)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_GainDAC3)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_OffsetDAC2)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_GainDAC1)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_OffsetDAC3)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_GainDAC4)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceUp_OffsetDAC1)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_GainDAC2)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_OffsetDAC4)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_GainDAC3)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_OffsetDAC2)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_GainDAC1)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_OffsetDAC3)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_GainDAC4)
        Me.Controls.Add(Me.btn_FourthDecimalPlaceDown_OffsetDAC1)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_GainDAC2)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_OffsetDAC4)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_GainDAC3)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_OffsetDAC2)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_GainDAC1)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_OffsetDAC3)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_GainDAC4)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceUp_OffsetDAC1)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_GainDAC2)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_OffsetDAC4)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_GainDAC3)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_OffsetDAC2)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_GainDAC1)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_OffsetDAC3)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_GainDAC4)
        Me.Controls.Add(Me.btn_ThirdDecimalPlaceDown_OffsetDAC1)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_GainDAC2)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_OffsetDAC4)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_GainDAC3)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_OffsetDAC2)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_GainDAC1)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_OffsetDAC3)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_GainDAC4)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceUp_OffsetDAC1)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_GainDAC2)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_OffsetDAC4)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_GainDAC3)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_OffsetDAC2)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_GainDAC1)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_OffsetDAC3)
        Me.Controls.Add(Me.btn_UnitPositionUp_GainDAC4)
        Me.Controls.Add(Me.btn_SecondDecimalPlaceDown_OffsetDAC1)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_GainDAC2)
        Me.Controls.Add(Me.btn_UnitPositionUp_OffsetDAC4)
        Me.Controls.Add(Me.btn_UnitPositionUp_GainDAC3)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_OffsetDAC2)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_GainDAC1)
        Me.Controls.Add(Me.btn_UnitPositionUp_OffsetDAC3)
        Me.Controls.Add(Me.btn_UnitPositionDown_GainDAC4)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceUp_OffsetDAC1)
        Me.Controls.Add(Me.btn_UnitPositionUp_GainDAC2)
        Me.Controls.Add(Me.btn_UnitPositionDown_OffsetDAC4)
        Me.Controls.Add(Me.btn_UnitPositionDown_GainDAC3)
        Me.Controls.Add(Me.btn_UnitPositionUp_OffsetDAC2)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_GainDAC1)
        Me.Controls.Add(Me.btn_UnitPositionDown_OffsetDAC3)
        Me.Controls.Add(Me.btn_FirstDecimalPlaceDown_OffsetDAC1)
        Me.Controls.Add(Me.btn_UnitPositionDown_GainDAC2)
        Me.Controls.Add(Me.btn_DecadeUp_OffsetDAC4)
        Me.Controls.Add(Me.btn_UnitPositionDown_OffsetDAC2)
        Me.Controls.Add(Me.btn_UnitPositionUp_GainDAC1)
        Me.Controls.Add(Me.btn_DecadeUp_OffsetDAC3)
        Me.Controls.Add(Me.btn_UnitPositionUp_OffsetDAC1)
        Me.Controls.Add(Me.btn_DecadeDown_OffsetDAC4)
        Me.Controls.Add(Me.btn_DecadeUp_OffsetDAC2)
        Me.Controls.Add(Me.btn_UnitPositionDown_GainDAC1)
        Me.Controls.Add(Me.btn_DecadeDown_OffsetDAC3)
        Me.Controls.Add(Me.btn_UnitPositionDown_OffsetDAC1)
        Me.Controls.Add(Me.btn_DecadeDown_OffsetDAC2)
        Me.Controls.Add(Me.btn_DecadeUp_OffsetDAC1)
        Me.Controls.Add(Me.btn_DecadeDown_OffsetDAC1)
        Me.Controls.Add(Me.lbl_Desc_DAC4)
        Me.Controls.Add(Me.lbl_Desc_DAC3)
        Me.Controls.Add(Me.lbl_Desc_DAC2)
        Me.Controls.Add(Me.lbl_Gain)
        Me.Controls.Add(Me.lbl_Desc_Offset)
        Me.Controls.Add(Me.lbl_Comma_Desc_GainDAC4)
        Me.Controls.Add(Me.lbl_Desc_Connection_DAC4)
        Me.Controls.Add(Me.lbl_Desc_Connection_DAC3)
        Me.Controls.Add(Me.lbl_Desc_Connection_DAC2)
        Me.Controls.Add(Me.lbl_Desc_Connection_DAC1)
        Me.Controls.Add(Me.lbl_Desc_DAC1)
        Me.Controls.Add(Me.lbl_Comma_Desc_GainDAC3)
        Me.Controls.Add(Me.lbl_Comma_Desc_OffsetDAC4)
        Me.Controls.Add(Me.lbl_Comma_Desc_GainDAC2)
        Me.Controls.Add(Me.lbl_Comma_Desc_OffsetDAC3)
        Me.Controls.Add(Me.lbl_Comma_Desc_GainDAC1)
        Me.Controls.Add(Me.lbl_Comma_Desc_OffsetDAC2)
        Me.Controls.Add(Me.lbl_Comma_Desc_OffsetDAC1)
        Me.Controls.Add(Me.lbl_OffsetHeadLine)
        Me.Controls.Add(Me.lbl_GainHeadLine)
        Me.Name = "frm_ConvenientDACSetting"
        Me.Text = "Convenient DAC setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
