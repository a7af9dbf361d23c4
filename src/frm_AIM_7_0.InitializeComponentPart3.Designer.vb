Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.lbl_ComparatorModulePosThresholdSetValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue04.TabIndex = 847
        Me.lbl_ComparatorModulePosThresholdSetValue04.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue03
        '
        Me.lbl_ComparatorModulePosThresholdSetValue03.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue03.Location = New System.Drawing.Point(261, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue03.Name = "lbl_ComparatorModulePosThresholdSetValue03"
        Me.lbl_ComparatorModulePosThresholdSetValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue03.TabIndex = 846
        Me.lbl_ComparatorModulePosThresholdSetValue03.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue02
        '
        Me.lbl_ComparatorModulePosThresholdSetValue02.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue02.Location = New System.Drawing.Point(197, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue02.Name = "lbl_ComparatorModulePosThresholdSetValue02"
        Me.lbl_ComparatorModulePosThresholdSetValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue02.TabIndex = 845
        Me.lbl_ComparatorModulePosThresholdSetValue02.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue01
        '
        Me.lbl_ComparatorModulePosThresholdSetValue01.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue01.Location = New System.Drawing.Point(133, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue01.Name = "lbl_ComparatorModulePosThresholdSetValue01"
        Me.lbl_ComparatorModulePosThresholdSetValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue01.TabIndex = 844
        Me.lbl_ComparatorModulePosThresholdSetValue01.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue05
        '
        Me.lbl_ComparatorONThresholdSetValue05.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue05.Location = New System.Drawing.Point(472, 418)
        Me.lbl_ComparatorONThresholdSetValue05.Name = "lbl_ComparatorONThresholdSetValue05"
        Me.lbl_ComparatorONThresholdSetValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue05.TabIndex = 839
        Me.lbl_ComparatorONThresholdSetValue05.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ComparatorExpectedModuleSN04
        '
        Me.tbo_ComparatorExpectedModuleSN04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN04.Location = New System.Drawing.Point(325, 626)
        Me.tbo_ComparatorExpectedModuleSN04.Name = "tbo_ComparatorExpectedModuleSN04"
        Me.tbo_ComparatorExpectedModuleSN04.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN04.TabIndex = 788
        Me.tbo_ComparatorExpectedModuleSN04.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ComparatorExpectedModuleSN03
        '
        Me.tbo_ComparatorExpectedModuleSN03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN03.Location = New System.Drawing.Point(261, 626)
        Me.tbo_ComparatorExpectedModuleSN03.Name = "tbo_ComparatorExpectedModuleSN03"
        Me.tbo_ComparatorExpectedModuleSN03.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN03.TabIndex = 787
        Me.tbo_ComparatorExpectedModuleSN03.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ComparatorExpectedModuleSN02
        '
        Me.tbo_ComparatorExpectedModuleSN02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN02.Location = New System.Drawing.Point(197, 626)
        Me.tbo_ComparatorExpectedModuleSN02.Name = "tbo_ComparatorExpectedModuleSN02"
        Me.tbo_ComparatorExpectedModuleSN02.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN02.TabIndex = 786
        Me.tbo_ComparatorExpectedModuleSN02.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ComparatorExpectedModuleSN01
        '
        Me.tbo_ComparatorExpectedModuleSN01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN01.Location = New System.Drawing.Point(133, 626)
        Me.tbo_ComparatorExpectedModuleSN01.Name = "tbo_ComparatorExpectedModuleSN01"
        Me.tbo_ComparatorExpectedModuleSN01.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN01.TabIndex = 785
        Me.tbo_ComparatorExpectedModuleSN01.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExpectedModuleSN
        '
        Me.lbl_ExpectedModuleSN.AutoSize = True
        Me.lbl_ExpectedModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExpectedModuleSN.Location = New System.Drawing.Point(11, 629)
        Me.lbl_ExpectedModuleSN.Name = "lbl_ExpectedModuleSN"
        Me.lbl_ExpectedModuleSN.Size = New System.Drawing.Size(84, 13)
        Me.lbl_ExpectedModuleSN.TabIndex = 837
        Me.lbl_ExpectedModuleSN.Text = "Exp. module s/n"
        '
        'lbl_ReadModuleSN
        '
        Me.lbl_ReadModuleSN.AutoSize = True
        Me.lbl_ReadModuleSN.Location = New System.Drawing.Point(11, 609)
        Me.lbl_ReadModuleSN.Name = "lbl_ReadModuleSN"
        Me.lbl_ReadModuleSN.Size = New System.Drawing.Size(89, 13)
        Me.lbl_ReadModuleSN.TabIndex = 836
        Me.lbl_ReadModuleSN.Text = "Read module s/n"
        '
        'lbl_ComparatorReadModuleSN04
        '
        Me.lbl_ComparatorReadModuleSN04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN04.Location = New System.Drawing.Point(325, 605)
        Me.lbl_ComparatorReadModuleSN04.Name = "lbl_ComparatorReadModuleSN04"
        Me.lbl_ComparatorReadModuleSN04.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN04.TabIndex = 835
        Me.lbl_ComparatorReadModuleSN04.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorReadModuleSN02
        '
        Me.lbl_ComparatorReadModuleSN02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN02.Location = New System.Drawing.Point(197, 605)
        Me.lbl_ComparatorReadModuleSN02.Name = "lbl_ComparatorReadModuleSN02"
        Me.lbl_ComparatorReadModuleSN02.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN02.TabIndex = 834
        Me.lbl_ComparatorReadModuleSN02.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorReadModuleSN03
        '
        Me.lbl_ComparatorReadModuleSN03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN03.Location = New System.Drawing.Point(261, 605)
        Me.lbl_ComparatorReadModuleSN03.Name = "lbl_ComparatorReadModuleSN03"
        Me.lbl_ComparatorReadModuleSN03.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN03.TabIndex = 833
        Me.lbl_ComparatorReadModuleSN03.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorReadModuleSN01
        '
        Me.lbl_ComparatorReadModuleSN01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN01.Location = New System.Drawing.Point(133, 605)
        Me.lbl_ComparatorReadModuleSN01.Name = "lbl_ComparatorReadModuleSN01"
        Me.lbl_ComparatorReadModuleSN01.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN01.TabIndex = 832
        Me.lbl_ComparatorReadModuleSN01.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue04
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Location = New System.Drawing.Point(325, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Name = "lbl_ComparatorModuleMeasNegThresholdValue04"
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.TabIndex = 829
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue04
        '
        Me.lbl_ComparatorUnfilteredInputValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue04.Location = New System.Drawing.Point(325, 528)
        Me.lbl_ComparatorUnfilteredInputValue04.Name = "lbl_ComparatorUnfilteredInputValue04"
        Me.lbl_ComparatorUnfilteredInputValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue04.TabIndex = 824
        Me.lbl_ComparatorUnfilteredInputValue04.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue04
        '
        Me.lbl_ComparatorFilteredInputValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue04.Location = New System.Drawing.Point(325, 555)
        Me.lbl_ComparatorFilteredInputValue04.Name = "lbl_ComparatorFilteredInputValue04"
        Me.lbl_ComparatorFilteredInputValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue04.TabIndex = 823
        Me.lbl_ComparatorFilteredInputValue04.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue04
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Location = New System.Drawing.Point(325, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Name = "lbl_ComparatorModuleMeasPosThresholdValue04"
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.TabIndex = 822
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue03
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Location = New System.Drawing.Point(261, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Name = "lbl_ComparatorModuleMeasNegThresholdValue03"
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.TabIndex = 821
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue03
        '
        Me.lbl_ComparatorUnfilteredInputValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue03.Location = New System.Drawing.Point(261, 528)
        Me.lbl_ComparatorUnfilteredInputValue03.Name = "lbl_ComparatorUnfilteredInputValue03"
        Me.lbl_ComparatorUnfilteredInputValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue03.TabIndex = 820
        Me.lbl_ComparatorUnfilteredInputValue03.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue03
        '
        Me.lbl_ComparatorFilteredInputValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue03.Location = New System.Drawing.Point(261, 555)
        Me.lbl_ComparatorFilteredInputValue03.Name = "lbl_ComparatorFilteredInputValue03"
        Me.lbl_ComparatorFilteredInputValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue03.TabIndex = 819
        Me.lbl_ComparatorFilteredInputValue03.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue03
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Location = New System.Drawing.Point(261, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Name = "lbl_ComparatorModuleMeasPosThresholdValue03"
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.TabIndex = 818
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue02
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Location = New System.Drawing.Point(197, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Name = "lbl_ComparatorModuleMeasNegThresholdValue02"
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.TabIndex = 817
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue02
        '
        Me.lbl_ComparatorUnfilteredInputValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue02.Location = New System.Drawing.Point(197, 528)
        Me.lbl_ComparatorUnfilteredInputValue02.Name = "lbl_ComparatorUnfilteredInputValue02"
        Me.lbl_ComparatorUnfilteredInputValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue02.TabIndex = 816
        Me.lbl_ComparatorUnfilteredInputValue02.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue02
        '
        Me.lbl_ComparatorFilteredInputValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue02.Location = New System.Drawing.Point(197, 555)
        Me.lbl_ComparatorFilteredInputValue02.Name = "lbl_ComparatorFilteredInputValue02"
        Me.lbl_ComparatorFilteredInputValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue02.TabIndex = 815
        Me.lbl_ComparatorFilteredInputValue02.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue02
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Location = New System.Drawing.Point(197, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Name = "lbl_ComparatorModuleMeasPosThresholdValue02"
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.TabIndex = 814
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue01
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Location = New System.Drawing.Point(133, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Name = "lbl_ComparatorModuleMeasNegThresholdValue01"
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.TabIndex = 813
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue01
        '
        Me.lbl_ComparatorUnfilteredInputValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue01.Location = New System.Drawing.Point(133, 528)
        Me.lbl_ComparatorUnfilteredInputValue01.Name = "lbl_ComparatorUnfilteredInputValue01"
        Me.lbl_ComparatorUnfilteredInputValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue01.TabIndex = 812
        Me.lbl_ComparatorUnfilteredInputValue01.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue01
        '
        Me.lbl_ComparatorFilteredInputValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue01.Location = New System.Drawing.Point(133, 555)
        Me.lbl_ComparatorFilteredInputValue01.Name = "lbl_ComparatorFilteredInputValue01"
        Me.lbl_ComparatorFilteredInputValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue01.TabIndex = 811
        Me.lbl_ComparatorFilteredInputValue01.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue01
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Location = New System.Drawing.Point(133, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Name = "lbl_ComparatorModuleMeasPosThresholdValue01"
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.TabIndex = 810
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue05
        '
        Me.lbl_ComparatorUnfilteredInputValue05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue05.Location = New System.Drawing.Point(472, 528)
        Me.lbl_ComparatorUnfilteredInputValue05.Name = "lbl_ComparatorUnfilteredInputValue05"
        Me.lbl_ComparatorUnfilteredInputValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue05.TabIndex = 809
        Me.lbl_ComparatorUnfilteredInputValue05.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue05
        '
        Me.lbl_ComparatorFilteredInputValue05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue05.Location = New System.Drawing.Point(472, 555)
        Me.lbl_ComparatorFilteredInputValue05.Name = "lbl_ComparatorFilteredInputValue05"
        Me.lbl_ComparatorFilteredInputValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue05.TabIndex = 801
        Me.lbl_ComparatorFilteredInputValue05.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured05
        '
        Me.lbl_ComparatorONThresholdMeasured05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured05.Location = New System.Drawing.Point(472, 446)
        Me.lbl_ComparatorONThresholdMeasured05.Name = "lbl_ComparatorONThresholdMeasured05"
        Me.lbl_ComparatorONThresholdMeasured05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured05.TabIndex = 795
        Me.lbl_ComparatorONThresholdMeasured05.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorsHeadline
        '
        Me.lbl_ComparatorsHeadline.AutoSize = True
        Me.lbl_ComparatorsHeadline.Location = New System.Drawing.Point(11, 329)
        Me.lbl_ComparatorsHeadline.Name = "lbl_ComparatorsHeadline"
        Me.lbl_ComparatorsHeadline.Size = New System.Drawing.Size(66, 13)
        Me.lbl_ComparatorsHeadline.TabIndex = 915
        Me.lbl_ComparatorsHeadline.Text = "Comparators"
        '
        'lbl_ComparatorsRect
        '
        Me.lbl_ComparatorsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorsRect.Location = New System.Drawing.Point(8, 336)
        Me.lbl_ComparatorsRect.Name = "lbl_ComparatorsRect"
        Me.lbl_ComparatorsRect.Size = New System.Drawing.Size(958, 251)
        Me.lbl_ComparatorsRect.TabIndex = 914
        '
        'lbl_SerialNumbersHeadline
        '
        Me.lbl_SerialNumbersHeadline.AutoSize = True
        Me.lbl_SerialNumbersHeadline.Location = New System.Drawing.Point(10, 590)
        Me.lbl_SerialNumbersHeadline.Name = "lbl_SerialNumbersHeadline"
        Me.lbl_SerialNumbersHeadline.Size = New System.Drawing.Size(78, 13)
        Me.lbl_SerialNumbersHeadline.TabIndex = 917
        Me.lbl_SerialNumbersHeadline.Text = "Serial Numbers"
        '
        'lbl_SerialNumbersRect
        '
        Me.lbl_SerialNumbersRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialNumbersRect.Location = New System.Drawing.Point(8, 598)
        Me.lbl_SerialNumbersRect.Name = "lbl_SerialNumbersRect"
        Me.lbl_SerialNumbersRect.Size = New System.Drawing.Size(958, 57)
        Me.lbl_SerialNumbersRect.TabIndex = 916
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Location = New System.Drawing.Point(752, 21)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(73, 13)
        Me.lbl_ModuleName.TabIndex = 372
        Me.lbl_ModuleName.Text = "Module Name"
        '
        'btn_WriteTemperaturesThresholdSetValue
        '
        Me.btn_WriteTemperaturesThresholdSetValue.Location = New System.Drawing.Point(980, 295)
        Me.btn_WriteTemperaturesThresholdSetValue.Name = "btn_WriteTemperaturesThresholdSetValue"
        Me.btn_WriteTemperaturesThresholdSetValue.Size = New System.Drawing.Size(171, 19)
        Me.btn_WriteTemperaturesThresholdSetValue.TabIndex = 4
        Me.btn_WriteTemperaturesThresholdSetValue.Text = "Set"
        Me.btn_WriteTemperaturesThresholdSetValue.UseVisualStyleBackColor = True
        '
        'lbl_Environment
        '
        Me.lbl_Environment.AutoSize = True
        Me.lbl_Environment.Location = New System.Drawing.Point(1099, 231)
        Me.lbl_Environment.Name = "lbl_Environment"
        Me.lbl_Environment.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Environment.TabIndex = 342
        Me.lbl_Environment.Text = "Environ."
        '
        'lbl_FPGA
        '
        Me.lbl_FPGA.AutoSize = True
        Me.lbl_FPGA.Location = New System.Drawing.Point(1050, 231)
        Me.lbl_FPGA.Name = "lbl_FPGA"
        Me.lbl_FPGA.Size = New System.Drawing.Size(35, 13)
        Me.lbl_FPGA.TabIndex = 342
        Me.lbl_FPGA.Text = "FPGA"
        '
        'lbl_Regulators
        '
        Me.lbl_Regulators.AutoSize = True
        Me.lbl_Regulators.Location = New System.Drawing.Point(979, 231)
        Me.lbl_Regulators.Name = "lbl_Regulators"
        Me.lbl_Regulators.Size = New System.Drawing.Size(58, 13)
        Me.lbl_Regulators.TabIndex = 342
        Me.lbl_Regulators.Text = "Regulators"
        '
        'tbo_TemperaturesThresholdEnvironmentSetValue
        '
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Location = New System.Drawing.Point(1094, 272)
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Name = "tbo_TemperaturesThresholdEnvironmentSetValue"
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Size = New System.Drawing.Size(57, 20)
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.TabIndex = 3
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_TemperaturesThresholdEnvironmentActualValue
        '
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Location = New System.Drawing.Point(1094, 249)
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Name = "lbl_TemperaturesThresholdEnvironmentActualValue"
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Size = New System.Drawing.Size(57, 20)
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.TabIndex = 321
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Text = " - - - "
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_TemperaturesThresholdFPGASetValue
        '
        Me.tbo_TemperaturesThresholdFPGASetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_TemperaturesThresholdFPGASetValue.Location = New System.Drawing.Point(1037, 272)
        Me.tbo_TemperaturesThresholdFPGASetValue.Name = "tbo_TemperaturesThresholdFPGASetValue"
        Me.tbo_TemperaturesThresholdFPGASetValue.Size = New System.Drawing.Size(57, 20)
        Me.tbo_TemperaturesThresholdFPGASetValue.TabIndex = 2
        Me.tbo_TemperaturesThresholdFPGASetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_TemperaturesThresholdFPGAActualValue
        '
        Me.lbl_TemperaturesThresholdFPGAActualValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TemperaturesThresholdFPGAActualValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TemperaturesThresholdFPGAActualValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TemperaturesThresholdFPGAActualValue.Location = New System.Drawing.Point(1037, 249)
        Me.lbl_TemperaturesThresholdFPGAActualValue.Name = "lbl_TemperaturesThresholdFPGAActualValue"
        Me.lbl_TemperaturesThresholdFPGAActualValue.Size = New System.Drawing.Size(57, 20)
        Me.lbl_TemperaturesThresholdFPGAActualValue.TabIndex = 321
        Me.lbl_TemperaturesThresholdFPGAActualValue.Text = " - - - "
        Me.lbl_TemperaturesThresholdFPGAActualValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TemperaturesThresholds
        '
        Me.lbl_TemperaturesThresholds.AutoSize = True
        Me.lbl_TemperaturesThresholds.Location = New System.Drawing.Point(979, 184)
        Me.lbl_TemperaturesThresholds.Name = "lbl_TemperaturesThresholds"
        Me.lbl_TemperaturesThresholds.Size = New System.Drawing.Size(144, 13)
        Me.lbl_TemperaturesThresholds.TabIndex = 342
        Me.lbl_TemperaturesThresholds.Text = "TemperaturesThresholds (°C)"
        '
        'lbl_TemperaturesThresholdAnalogRegulatorActualValue
        '
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Location = New System.Drawing.Point(980, 249)
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Name = "lbl_TemperaturesThresholdAnalogRegulatorActualValue"
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Size = New System.Drawing.Size(57, 20)
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.TabIndex = 321
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Text = " - - - "
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_TemperaturesThresholdAnalogRegulatorSetValue
        '
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Location = New System.Drawing.Point(980, 272)
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Name = "tbo_TemperaturesThresholdAnalogRegulatorSetValue"
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Size = New System.Drawing.Size(57, 20)
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.TabIndex = 1
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ADT7410_ExtTempSensor_D
        '
        Me.lbl_ADT7410_ExtTempSensor_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_D.Location = New System.Drawing.Point(510, 202)
        Me.lbl_ADT7410_ExtTempSensor_D.Name = "lbl_ADT7410_ExtTempSensor_D"
        Me.lbl_ADT7410_ExtTempSensor_D.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_D.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_D.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410_ExtTempSensor_C
        '
        Me.lbl_ADT7410_ExtTempSensor_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_C.Location = New System.Drawing.Point(510, 222)
        Me.lbl_ADT7410_ExtTempSensor_C.Name = "lbl_ADT7410_ExtTempSensor_C"
        Me.lbl_ADT7410_ExtTempSensor_C.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_C.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_C.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410_ExtTempSensor_B
        '
        Me.lbl_ADT7410_ExtTempSensor_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_B.Location = New System.Drawing.Point(510, 242)
        Me.lbl_ADT7410_ExtTempSensor_B.Name = "lbl_ADT7410_ExtTempSensor_B"
        Me.lbl_ADT7410_ExtTempSensor_B.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_B.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_B.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410_ExtTempSensor_A
        '
        Me.lbl_ADT7410_ExtTempSensor_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_A.Location = New System.Drawing.Point(510, 262)
        Me.lbl_ADT7410_ExtTempSensor_A.Name = "lbl_ADT7410_ExtTempSensor_A"
        Me.lbl_ADT7410_ExtTempSensor_A.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_A.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_A.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410ExternalTemperatureSensors
        '
        Me.lbl_ADT7410ExternalTemperatureSensors.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbl_ADT7410ExternalTemperatureSensors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410ExternalTemperatureSensors.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADT7410ExternalTemperatureSensors.Location = New System.Drawing.Point(510, 160)
        Me.lbl_ADT7410ExternalTemperatureSensors.Name = "lbl_ADT7410ExternalTemperatureSensors"
        Me.lbl_ADT7410ExternalTemperatureSensors.Size = New System.Drawing.Size(58, 41)
        Me.lbl_ADT7410ExternalTemperatureSensors.TabIndex = 369
        Me.lbl_ADT7410ExternalTemperatureSensors.Text = "ADT 7410 temperature sensors"
        Me.lbl_ADT7410ExternalTemperatureSensors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(1052, 580)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(136, 75)
        Me.chk_AddConfigurationToParameters.TabIndex = 14
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(760, 39)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(202, 20)
        Me.tbo_ModuleName.TabIndex = 0
        Me.tbo_ModuleName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Location = New System.Drawing.Point(754, 70)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Status.TabIndex = 41
        Me.lbl_Status.Text = "Status"
        '
        'lbl_TripLine
        '
        Me.lbl_TripLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TripLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TripLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TripLine.Location = New System.Drawing.Point(760, 88)
        Me.lbl_TripLine.Name = "lbl_TripLine"
        Me.lbl_TripLine.Size = New System.Drawing.Size(202, 15)
        Me.lbl_TripLine.TabIndex = 242
        Me.lbl_TripLine.Text = "- - -"
        Me.lbl_TripLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(760, 105)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(202, 15)
        Me.lbl_CheckSum.TabIndex = 243
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(760, 122)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(202, 15)
        Me.lbl_ControllerEnable.TabIndex = 244
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(760, 139)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(202, 15)
        Me.lbl_ModuleReady.TabIndex = 248
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(760, 156)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(202, 15)
        Me.lbl_USIInHighspeed.TabIndex = 249
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(1052, 510)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(136, 53)
        Me.chk_EnvironmentLiveView.TabIndex = 13
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(801, 276)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_EnvironmentTemperature
        '
        Me.lbl_EnvironmentTemperature.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperature.Location = New System.Drawing.Point(644, 262)
        Me.lbl_EnvironmentTemperature.Name = "lbl_EnvironmentTemperature"
        Me.lbl_EnvironmentTemperature.Size = New System.Drawing.Size(58, 20)
        Me.lbl_EnvironmentTemperature.TabIndex = 0
        Me.lbl_EnvironmentTemperature.Text = "- - -"
        Me.lbl_EnvironmentTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(801, 298)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FPGATemperature
        '
        Me.lbl_FPGATemperature.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FPGATemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperature.Location = New System.Drawing.Point(441, 200)
        Me.lbl_FPGATemperature.Name = "lbl_FPGATemperature"
        Me.lbl_FPGATemperature.Size = New System.Drawing.Size(58, 20)
        Me.lbl_FPGATemperature.TabIndex = 0
        Me.lbl_FPGATemperature.Text = "- - -"
        Me.lbl_FPGATemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(801, 205)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(904, 275)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogRegulatorTemperature
        '
        Me.lbl_AnalogRegulatorTemperature.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_AnalogRegulatorTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogRegulatorTemperature.Location = New System.Drawing.Point(283, 179)
        Me.lbl_AnalogRegulatorTemperature.Name = "lbl_AnalogRegulatorTemperature"
        Me.lbl_AnalogRegulatorTemperature.Size = New System.Drawing.Size(58, 20)
        Me.lbl_AnalogRegulatorTemperature.TabIndex = 0
        Me.lbl_AnalogRegulatorTemperature.Text = "- - -"
        Me.lbl_AnalogRegulatorTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(801, 227)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 0
        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(904, 297)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(904, 227)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos2_75V.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V_Text
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Location = New System.Drawing.Point(754, 279)
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Name = "lbl_ModuleDigitalPowerPos1_2V_Text"
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos1_2V_Text.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V_Text
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Location = New System.Drawing.Point(754, 301)
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Name = "lbl_ModuleDigitalPowerPos2_5V_Text"
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos2_5V_Text.Text = "+2,5V"
        '
        'lbl_ModuleDigitalPowerPos3_3V_Text
        '
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Location = New System.Drawing.Point(863, 279)
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Name = "lbl_ModuleDigitalPowerPos3_3V_Text"
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos3_3V_Text.Text = "+3,3V"
        '
        'lbl_ModuleDigitalPowerPos5_0V_Text
        '
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Location = New System.Drawing.Point(863, 301)
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Name = "lbl_ModuleDigitalPowerPos5_0V_Text"
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos5_0V_Text.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos12_0V_Text
        '
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Location = New System.Drawing.Point(757, 209)
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Name = "lbl_ModuleAnalogPowerPos12_0V_Text"
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos12_0V_Text.Text = "+12,0V"
        '
        'lbl_ModuleAnalogPowerNeg12_0V_Text
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.AutoSize = True
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Location = New System.Drawing.Point(757, 231)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Name = "lbl_ModuleAnalogPowerNeg12_0V_Text"
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.TabIndex = 1
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text.Text = "-12,0V"
        '
        'lbl_ModuleAnalogPowerPos2_75V_Text
        '
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Location = New System.Drawing.Point(865, 229)
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Name = "lbl_ModuleAnalogPowerPos2_75V_Text"
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos2_75V_Text.Text = "+2,75V"
        '
        'lbl_AnalogSupply
        '
        Me.lbl_AnalogSupply.AutoSize = True
        Me.lbl_AnalogSupply.Location = New System.Drawing.Point(753, 187)
        Me.lbl_AnalogSupply.Name = "lbl_AnalogSupply"
        Me.lbl_AnalogSupply.Size = New System.Drawing.Size(113, 13)
        Me.lbl_AnalogSupply.TabIndex = 1
        Me.lbl_AnalogSupply.Text = "Analog power supplies"
        '
        'lbl_DigitalSupply
        '
        Me.lbl_DigitalSupply.AutoSize = True
        Me.lbl_DigitalSupply.Location = New System.Drawing.Point(753, 258)
        Me.lbl_DigitalSupply.Name = "lbl_DigitalSupply"
        Me.lbl_DigitalSupply.Size = New System.Drawing.Size(109, 13)
        Me.lbl_DigitalSupply.TabIndex = 1
        Me.lbl_DigitalSupply.Text = "Digital power supplies"
        '
        'lbl_TemperaturesThresholdsRect
        '
        Me.lbl_TemperaturesThresholdsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TemperaturesThresholdsRect.Location = New System.Drawing.Point(976, 190)
        Me.lbl_TemperaturesThresholdsRect.Name = "lbl_TemperaturesThresholdsRect"
        Me.lbl_TemperaturesThresholdsRect.Size = New System.Drawing.Size(181, 129)
        Me.lbl_TemperaturesThresholdsRect.TabIndex = 373
        '
        'lbl_AnalogSupplyRect
        '
        Me.lbl_AnalogSupplyRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_AnalogSupplyRect.Location = New System.Drawing.Point(750, 193)
        Me.lbl_AnalogSupplyRect.Name = "lbl_AnalogSupplyRect"
    End Sub

End Class
End Namespace
