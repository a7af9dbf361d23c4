Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.lbl_OnThresSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnThresSet.Location = New System.Drawing.Point(403, 424)
        Me.lbl_OnThresSet.Name = "lbl_OnThresSet"
        Me.lbl_OnThresSet.Size = New System.Drawing.Size(67, 13)
        Me.lbl_OnThresSet.TabIndex = 891
        Me.lbl_OnThresSet.Text = "On set value"
        Me.lbl_OnThresSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_posSet
        '
        Me.lbl_posSet.AutoSize = True
        Me.lbl_posSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_posSet.Location = New System.Drawing.Point(58, 424)
        Me.lbl_posSet.Name = "lbl_posSet"
        Me.lbl_posSet.Size = New System.Drawing.Size(73, 13)
        Me.lbl_posSet.TabIndex = 892
        Me.lbl_posSet.Text = "pos. set value"
        Me.lbl_posSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_negMeas
        '
        Me.lbl_negMeas.AutoSize = True
        Me.lbl_negMeas.Location = New System.Drawing.Point(54, 507)
        Me.lbl_negMeas.Name = "lbl_negMeas"
        Me.lbl_negMeas.Size = New System.Drawing.Size(77, 13)
        Me.lbl_negMeas.TabIndex = 889
        Me.lbl_negMeas.Text = "neg. measured"
        Me.lbl_negMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_posMeas
        '
        Me.lbl_posMeas.AutoSize = True
        Me.lbl_posMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_posMeas.Location = New System.Drawing.Point(55, 452)
        Me.lbl_posMeas.Name = "lbl_posMeas"
        Me.lbl_posMeas.Size = New System.Drawing.Size(76, 13)
        Me.lbl_posMeas.TabIndex = 888
        Me.lbl_posMeas.Text = "pos. measured"
        Me.lbl_posMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ThresholdHeadline2
        '
        Me.lbl_ThresholdHeadline2.AutoSize = True
        Me.lbl_ThresholdHeadline2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThresholdHeadline2.Location = New System.Drawing.Point(391, 410)
        Me.lbl_ThresholdHeadline2.Name = "lbl_ThresholdHeadline2"
        Me.lbl_ThresholdHeadline2.Size = New System.Drawing.Size(55, 13)
        Me.lbl_ThresholdHeadline2.TabIndex = 887
        Me.lbl_ThresholdHeadline2.Text = "----------------"
        '
        'lbl_ThresholdHeadline1
        '
        Me.lbl_ThresholdHeadline1.AutoSize = True
        Me.lbl_ThresholdHeadline1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThresholdHeadline1.Location = New System.Drawing.Point(12, 410)
        Me.lbl_ThresholdHeadline1.Name = "lbl_ThresholdHeadline1"
        Me.lbl_ThresholdHeadline1.Size = New System.Drawing.Size(119, 13)
        Me.lbl_ThresholdHeadline1.TabIndex = 886
        Me.lbl_ThresholdHeadline1.Text = "-- Thresholds ----------------"
        '
        'lbl_InfoComparatorPCAEqualModule
        '
        Me.lbl_InfoComparatorPCAEqualModule.BackColor = System.Drawing.Color.LightGreen
        Me.lbl_InfoComparatorPCAEqualModule.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InfoComparatorPCAEqualModule.Location = New System.Drawing.Point(975, 377)
        Me.lbl_InfoComparatorPCAEqualModule.Name = "lbl_InfoComparatorPCAEqualModule"
        Me.lbl_InfoComparatorPCAEqualModule.Size = New System.Drawing.Size(216, 20)
        Me.lbl_InfoComparatorPCAEqualModule.TabIndex = 885
        Me.lbl_InfoComparatorPCAEqualModule.Text = "PCA comparator settings equal module settings"
        Me.lbl_InfoComparatorPCAEqualModule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_InfoComparatorPCAUnequalModule
        '
        Me.lbl_InfoComparatorPCAUnequalModule.BackColor = System.Drawing.Color.LightYellow
        Me.lbl_InfoComparatorPCAUnequalModule.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InfoComparatorPCAUnequalModule.Location = New System.Drawing.Point(975, 357)
        Me.lbl_InfoComparatorPCAUnequalModule.Name = "lbl_InfoComparatorPCAUnequalModule"
        Me.lbl_InfoComparatorPCAUnequalModule.Size = New System.Drawing.Size(216, 20)
        Me.lbl_InfoComparatorPCAUnequalModule.TabIndex = 884
        Me.lbl_InfoComparatorPCAUnequalModule.Text = "PCA comparator settings unequal module settings"
        Me.lbl_InfoComparatorPCAUnequalModule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_InfoComparatorDisabled
        '
        Me.lbl_InfoComparatorDisabled.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_InfoComparatorDisabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InfoComparatorDisabled.Location = New System.Drawing.Point(975, 337)
        Me.lbl_InfoComparatorDisabled.Name = "lbl_InfoComparatorDisabled"
        Me.lbl_InfoComparatorDisabled.Size = New System.Drawing.Size(216, 20)
        Me.lbl_InfoComparatorDisabled.TabIndex = 883
        Me.lbl_InfoComparatorDisabled.Text = "Comparator disabled"
        Me.lbl_InfoComparatorDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ComparatorOFFThresholdSetValue10
        '
        Me.lbl_ComparatorOFFThresholdSetValue10.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue10.Location = New System.Drawing.Point(792, 473)
        Me.lbl_ComparatorOFFThresholdSetValue10.Name = "lbl_ComparatorOFFThresholdSetValue10"
        Me.lbl_ComparatorOFFThresholdSetValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue10.TabIndex = 852
        Me.lbl_ComparatorOFFThresholdSetValue10.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue10
        '
        Me.lbl_ComparatorFilteredInputValue10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue10.Location = New System.Drawing.Point(792, 555)
        Me.lbl_ComparatorFilteredInputValue10.Name = "lbl_ComparatorFilteredInputValue10"
        Me.lbl_ComparatorFilteredInputValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue10.TabIndex = 798
        Me.lbl_ComparatorFilteredInputValue10.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured10
        '
        Me.lbl_ComparatorOFFThresholdMeasured10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured10.Location = New System.Drawing.Point(792, 501)
        Me.lbl_ComparatorOFFThresholdMeasured10.Name = "lbl_ComparatorOFFThresholdMeasured10"
        Me.lbl_ComparatorOFFThresholdMeasured10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured10.TabIndex = 828
        Me.lbl_ComparatorOFFThresholdMeasured10.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp10
        '
        Me.lbl_InterlockNameComp10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp10.Location = New System.Drawing.Point(792, 340)
        Me.lbl_InterlockNameComp10.Name = "lbl_InterlockNameComp10"
        Me.lbl_InterlockNameComp10.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp10.TabIndex = 876
        Me.lbl_InterlockNameComp10.Text = "- - -"
        Me.lbl_InterlockNameComp10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue09
        '
        Me.lbl_ComparatorUnfilteredInputValue09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue09.Location = New System.Drawing.Point(728, 528)
        Me.lbl_ComparatorUnfilteredInputValue09.Name = "lbl_ComparatorUnfilteredInputValue09"
        Me.lbl_ComparatorUnfilteredInputValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue09.TabIndex = 808
        Me.lbl_ComparatorUnfilteredInputValue09.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue09
        '
        Me.lbl_ComparatorONThresholdSetValue09.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue09.Location = New System.Drawing.Point(728, 418)
        Me.lbl_ComparatorONThresholdSetValue09.Name = "lbl_ComparatorONThresholdSetValue09"
        Me.lbl_ComparatorONThresholdSetValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue09.TabIndex = 840
        Me.lbl_ComparatorONThresholdSetValue09.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured10
        '
        Me.lbl_ComparatorONThresholdMeasured10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured10.Location = New System.Drawing.Point(792, 446)
        Me.lbl_ComparatorONThresholdMeasured10.Name = "lbl_ComparatorONThresholdMeasured10"
        Me.lbl_ComparatorONThresholdMeasured10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured10.TabIndex = 797
        Me.lbl_ComparatorONThresholdMeasured10.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue09
        '
        Me.lbl_ComparatorFilteredInputValue09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue09.Location = New System.Drawing.Point(728, 555)
        Me.lbl_ComparatorFilteredInputValue09.Name = "lbl_ComparatorFilteredInputValue09"
        Me.lbl_ComparatorFilteredInputValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue09.TabIndex = 799
        Me.lbl_ComparatorFilteredInputValue09.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue10
        '
        Me.lbl_ComparatorUnfilteredInputValue10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue10.Location = New System.Drawing.Point(792, 528)
        Me.lbl_ComparatorUnfilteredInputValue10.Name = "lbl_ComparatorUnfilteredInputValue10"
        Me.lbl_ComparatorUnfilteredInputValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue10.TabIndex = 805
        Me.lbl_ComparatorUnfilteredInputValue10.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator09
        '
        Me.lbl_Comparator09.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator09.Location = New System.Drawing.Point(728, 401)
        Me.lbl_Comparator09.Name = "lbl_Comparator09"
        Me.lbl_Comparator09.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator09.TabIndex = 866
        Me.lbl_Comparator09.Text = "CH 9 (X5)"
        Me.lbl_Comparator09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator10
        '
        Me.lbl_Comparator10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator10.Location = New System.Drawing.Point(792, 401)
        Me.lbl_Comparator10.Name = "lbl_Comparator10"
        Me.lbl_Comparator10.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator10.TabIndex = 867
        Me.lbl_Comparator10.Text = "CH 10 (X6)"
        Me.lbl_Comparator10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured09
        '
        Me.lbl_ComparatorONThresholdMeasured09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured09.Location = New System.Drawing.Point(728, 446)
        Me.lbl_ComparatorONThresholdMeasured09.Name = "lbl_ComparatorONThresholdMeasured09"
        Me.lbl_ComparatorONThresholdMeasured09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured09.TabIndex = 794
        Me.lbl_ComparatorONThresholdMeasured09.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue10
        '
        Me.lbl_ComparatorONThresholdSetValue10.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue10.Location = New System.Drawing.Point(792, 418)
        Me.lbl_ComparatorONThresholdSetValue10.Name = "lbl_ComparatorONThresholdSetValue10"
        Me.lbl_ComparatorONThresholdSetValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue10.TabIndex = 842
        Me.lbl_ComparatorONThresholdSetValue10.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp09
        '
        Me.lbl_InterlockNameComp09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp09.Location = New System.Drawing.Point(728, 340)
        Me.lbl_InterlockNameComp09.Name = "lbl_InterlockNameComp09"
        Me.lbl_InterlockNameComp09.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp09.TabIndex = 877
        Me.lbl_InterlockNameComp09.Text = "- - -"
        Me.lbl_InterlockNameComp09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured09
        '
        Me.lbl_ComparatorOFFThresholdMeasured09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured09.Location = New System.Drawing.Point(728, 501)
        Me.lbl_ComparatorOFFThresholdMeasured09.Name = "lbl_ComparatorOFFThresholdMeasured09"
        Me.lbl_ComparatorOFFThresholdMeasured09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured09.TabIndex = 826
        Me.lbl_ComparatorOFFThresholdMeasured09.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue09
        '
        Me.lbl_ComparatorOFFThresholdSetValue09.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue09.Location = New System.Drawing.Point(728, 473)
        Me.lbl_ComparatorOFFThresholdSetValue09.Name = "lbl_ComparatorOFFThresholdSetValue09"
        Me.lbl_ComparatorOFFThresholdSetValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue09.TabIndex = 856
        Me.lbl_ComparatorOFFThresholdSetValue09.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue08
        '
        Me.lbl_ComparatorOFFThresholdSetValue08.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue08.Location = New System.Drawing.Point(664, 473)
        Me.lbl_ComparatorOFFThresholdSetValue08.Name = "lbl_ComparatorOFFThresholdSetValue08"
        Me.lbl_ComparatorOFFThresholdSetValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue08.TabIndex = 853
        Me.lbl_ComparatorOFFThresholdSetValue08.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured08
        '
        Me.lbl_ComparatorOFFThresholdMeasured08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured08.Location = New System.Drawing.Point(664, 501)
        Me.lbl_ComparatorOFFThresholdMeasured08.Name = "lbl_ComparatorOFFThresholdMeasured08"
        Me.lbl_ComparatorOFFThresholdMeasured08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured08.TabIndex = 825
        Me.lbl_ComparatorOFFThresholdMeasured08.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp08
        '
        Me.lbl_InterlockNameComp08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp08.Location = New System.Drawing.Point(664, 340)
        Me.lbl_InterlockNameComp08.Name = "lbl_InterlockNameComp08"
        Me.lbl_InterlockNameComp08.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp08.TabIndex = 875
        Me.lbl_InterlockNameComp08.Text = "- - -"
        Me.lbl_InterlockNameComp08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured08
        '
        Me.lbl_ComparatorONThresholdMeasured08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured08.Location = New System.Drawing.Point(664, 446)
        Me.lbl_ComparatorONThresholdMeasured08.Name = "lbl_ComparatorONThresholdMeasured08"
        Me.lbl_ComparatorONThresholdMeasured08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured08.TabIndex = 796
        Me.lbl_ComparatorONThresholdMeasured08.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue08
        '
        Me.lbl_ComparatorUnfilteredInputValue08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue08.Location = New System.Drawing.Point(664, 528)
        Me.lbl_ComparatorUnfilteredInputValue08.Name = "lbl_ComparatorUnfilteredInputValue08"
        Me.lbl_ComparatorUnfilteredInputValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue08.TabIndex = 806
        Me.lbl_ComparatorUnfilteredInputValue08.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator08
        '
        Me.lbl_Comparator08.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator08.Location = New System.Drawing.Point(664, 401)
        Me.lbl_Comparator08.Name = "lbl_Comparator08"
        Me.lbl_Comparator08.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator08.TabIndex = 863
        Me.lbl_Comparator08.Text = "CH 8 (X4)"
        Me.lbl_Comparator08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue08
        '
        Me.lbl_ComparatorONThresholdSetValue08.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue08.Location = New System.Drawing.Point(664, 418)
        Me.lbl_ComparatorONThresholdSetValue08.Name = "lbl_ComparatorONThresholdSetValue08"
        Me.lbl_ComparatorONThresholdSetValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue08.TabIndex = 843
        Me.lbl_ComparatorONThresholdSetValue08.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue08
        '
        Me.lbl_ComparatorFilteredInputValue08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue08.Location = New System.Drawing.Point(664, 555)
        Me.lbl_ComparatorFilteredInputValue08.Name = "lbl_ComparatorFilteredInputValue08"
        Me.lbl_ComparatorFilteredInputValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue08.TabIndex = 802
        Me.lbl_ComparatorFilteredInputValue08.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue07
        '
        Me.lbl_ComparatorOFFThresholdSetValue07.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue07.Location = New System.Drawing.Point(600, 473)
        Me.lbl_ComparatorOFFThresholdSetValue07.Name = "lbl_ComparatorOFFThresholdSetValue07"
        Me.lbl_ComparatorOFFThresholdSetValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue07.TabIndex = 854
        Me.lbl_ComparatorOFFThresholdSetValue07.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured07
        '
        Me.lbl_ComparatorOFFThresholdMeasured07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured07.Location = New System.Drawing.Point(600, 501)
        Me.lbl_ComparatorOFFThresholdMeasured07.Name = "lbl_ComparatorOFFThresholdMeasured07"
        Me.lbl_ComparatorOFFThresholdMeasured07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured07.TabIndex = 827
        Me.lbl_ComparatorOFFThresholdMeasured07.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp07
        '
        Me.lbl_InterlockNameComp07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp07.Location = New System.Drawing.Point(600, 340)
        Me.lbl_InterlockNameComp07.Name = "lbl_InterlockNameComp07"
        Me.lbl_InterlockNameComp07.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp07.TabIndex = 873
        Me.lbl_InterlockNameComp07.Text = "- - -"
        Me.lbl_InterlockNameComp07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured07
        '
        Me.lbl_ComparatorONThresholdMeasured07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured07.Location = New System.Drawing.Point(600, 446)
        Me.lbl_ComparatorONThresholdMeasured07.Name = "lbl_ComparatorONThresholdMeasured07"
        Me.lbl_ComparatorONThresholdMeasured07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured07.TabIndex = 793
        Me.lbl_ComparatorONThresholdMeasured07.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator07
        '
        Me.lbl_Comparator07.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator07.Location = New System.Drawing.Point(600, 401)
        Me.lbl_Comparator07.Name = "lbl_Comparator07"
        Me.lbl_Comparator07.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator07.TabIndex = 864
        Me.lbl_Comparator07.Text = "CH 7 (X3)"
        Me.lbl_Comparator07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue07
        '
        Me.lbl_ComparatorFilteredInputValue07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue07.Location = New System.Drawing.Point(600, 555)
        Me.lbl_ComparatorFilteredInputValue07.Name = "lbl_ComparatorFilteredInputValue07"
        Me.lbl_ComparatorFilteredInputValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue07.TabIndex = 803
        Me.lbl_ComparatorFilteredInputValue07.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue07
        '
        Me.lbl_ComparatorONThresholdSetValue07.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue07.Location = New System.Drawing.Point(600, 418)
        Me.lbl_ComparatorONThresholdSetValue07.Name = "lbl_ComparatorONThresholdSetValue07"
        Me.lbl_ComparatorONThresholdSetValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue07.TabIndex = 838
        Me.lbl_ComparatorONThresholdSetValue07.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue07
        '
        Me.lbl_ComparatorUnfilteredInputValue07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue07.Location = New System.Drawing.Point(600, 528)
        Me.lbl_ComparatorUnfilteredInputValue07.Name = "lbl_ComparatorUnfilteredInputValue07"
        Me.lbl_ComparatorUnfilteredInputValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue07.TabIndex = 804
        Me.lbl_ComparatorUnfilteredInputValue07.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue06
        '
        Me.lbl_ComparatorOFFThresholdSetValue06.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue06.Location = New System.Drawing.Point(536, 473)
        Me.lbl_ComparatorOFFThresholdSetValue06.Name = "lbl_ComparatorOFFThresholdSetValue06"
        Me.lbl_ComparatorOFFThresholdSetValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue06.TabIndex = 857
        Me.lbl_ComparatorOFFThresholdSetValue06.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured06
        '
        Me.lbl_ComparatorOFFThresholdMeasured06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured06.Location = New System.Drawing.Point(536, 501)
        Me.lbl_ComparatorOFFThresholdMeasured06.Name = "lbl_ComparatorOFFThresholdMeasured06"
        Me.lbl_ComparatorOFFThresholdMeasured06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured06.TabIndex = 830
        Me.lbl_ComparatorOFFThresholdMeasured06.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured06
        '
        Me.lbl_ComparatorONThresholdMeasured06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured06.Location = New System.Drawing.Point(536, 446)
        Me.lbl_ComparatorONThresholdMeasured06.Name = "lbl_ComparatorONThresholdMeasured06"
        Me.lbl_ComparatorONThresholdMeasured06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured06.TabIndex = 792
        Me.lbl_ComparatorONThresholdMeasured06.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue06
        '
        Me.lbl_ComparatorFilteredInputValue06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue06.Location = New System.Drawing.Point(536, 555)
        Me.lbl_ComparatorFilteredInputValue06.Name = "lbl_ComparatorFilteredInputValue06"
        Me.lbl_ComparatorFilteredInputValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue06.TabIndex = 800
        Me.lbl_ComparatorFilteredInputValue06.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue06
        '
        Me.lbl_ComparatorUnfilteredInputValue06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue06.Location = New System.Drawing.Point(536, 528)
        Me.lbl_ComparatorUnfilteredInputValue06.Name = "lbl_ComparatorUnfilteredInputValue06"
        Me.lbl_ComparatorUnfilteredInputValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue06.TabIndex = 807
        Me.lbl_ComparatorUnfilteredInputValue06.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue06
        '
        Me.lbl_ComparatorONThresholdSetValue06.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue06.Location = New System.Drawing.Point(536, 418)
        Me.lbl_ComparatorONThresholdSetValue06.Name = "lbl_ComparatorONThresholdSetValue06"
        Me.lbl_ComparatorONThresholdSetValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue06.TabIndex = 841
        Me.lbl_ComparatorONThresholdSetValue06.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator06
        '
        Me.lbl_Comparator06.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator06.Location = New System.Drawing.Point(536, 401)
        Me.lbl_Comparator06.Name = "lbl_Comparator06"
        Me.lbl_Comparator06.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator06.TabIndex = 868
        Me.lbl_Comparator06.Text = "CH 6 (X2)"
        Me.lbl_Comparator06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp06
        '
        Me.lbl_InterlockNameComp06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp06.Location = New System.Drawing.Point(536, 340)
        Me.lbl_InterlockNameComp06.Name = "lbl_InterlockNameComp06"
        Me.lbl_InterlockNameComp06.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp06.TabIndex = 874
        Me.lbl_InterlockNameComp06.Text = "- - -"
        Me.lbl_InterlockNameComp06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue05
        '
        Me.lbl_ComparatorOFFThresholdSetValue05.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue05.Location = New System.Drawing.Point(472, 473)
        Me.lbl_ComparatorOFFThresholdSetValue05.Name = "lbl_ComparatorOFFThresholdSetValue05"
        Me.lbl_ComparatorOFFThresholdSetValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue05.TabIndex = 851
        Me.lbl_ComparatorOFFThresholdSetValue05.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured05
        '
        Me.lbl_ComparatorOFFThresholdMeasured05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured05.Location = New System.Drawing.Point(472, 501)
        Me.lbl_ComparatorOFFThresholdMeasured05.Name = "lbl_ComparatorOFFThresholdMeasured05"
        Me.lbl_ComparatorOFFThresholdMeasured05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured05.TabIndex = 831
        Me.lbl_ComparatorOFFThresholdMeasured05.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ComparatorToleranceBand_mV
        '
        Me.tbo_ComparatorToleranceBand_mV.AutoSize = True
        Me.tbo_ComparatorToleranceBand_mV.Location = New System.Drawing.Point(892, 465)
        Me.tbo_ComparatorToleranceBand_mV.Name = "tbo_ComparatorToleranceBand_mV"
        Me.tbo_ComparatorToleranceBand_mV.Size = New System.Drawing.Size(22, 13)
        Me.tbo_ComparatorToleranceBand_mV.TabIndex = 783
        Me.tbo_ComparatorToleranceBand_mV.Text = "mV"
        '
        'lbl_ComparatorToleranceBand
        '
        Me.lbl_ComparatorToleranceBand.AutoSize = True
        Me.lbl_ComparatorToleranceBand.Location = New System.Drawing.Point(879, 447)
        Me.lbl_ComparatorToleranceBand.Name = "lbl_ComparatorToleranceBand"
        Me.lbl_ComparatorToleranceBand.Size = New System.Drawing.Size(72, 13)
        Me.lbl_ComparatorToleranceBand.TabIndex = 858
        Me.lbl_ComparatorToleranceBand.Text = "Tolerance +/-"
        Me.lbl_ComparatorToleranceBand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbo_AIMExpectedModuleSN
        '
        Me.tbo_AIMExpectedModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_AIMExpectedModuleSN.Location = New System.Drawing.Point(839, 625)
        Me.tbo_AIMExpectedModuleSN.Name = "tbo_AIMExpectedModuleSN"
        Me.tbo_AIMExpectedModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.tbo_AIMExpectedModuleSN.TabIndex = 790
        Me.tbo_AIMExpectedModuleSN.Text = "- - -"
        Me.tbo_AIMExpectedModuleSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExtesionExpectedModuleSN
        '
        Me.tbo_ExtesionExpectedModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExtesionExpectedModuleSN.Location = New System.Drawing.Point(775, 625)
        Me.tbo_ExtesionExpectedModuleSN.Name = "tbo_ExtesionExpectedModuleSN"
        Me.tbo_ExtesionExpectedModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ExtesionExpectedModuleSN.TabIndex = 789
        Me.tbo_ExtesionExpectedModuleSN.Text = "- - -"
        Me.tbo_ExtesionExpectedModuleSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExtesionModuleID_Text
        '
        Me.lbl_ExtesionModuleID_Text.AutoSize = True
        Me.lbl_ExtesionModuleID_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbl_ExtesionModuleID_Text.Location = New System.Drawing.Point(783, 591)
        Me.lbl_ExtesionModuleID_Text.Name = "lbl_ExtesionModuleID_Text"
        Me.lbl_ExtesionModuleID_Text.Size = New System.Drawing.Size(45, 13)
        Me.lbl_ExtesionModuleID_Text.TabIndex = 882
        Me.lbl_ExtesionModuleID_Text.Text = "ExtM ID"
        Me.lbl_ExtesionModuleID_Text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtesionReadModuleSN
        '
        Me.lbl_ExtesionReadModuleSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtesionReadModuleSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtesionReadModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtesionReadModuleSN.Location = New System.Drawing.Point(775, 604)
        Me.lbl_ExtesionReadModuleSN.Name = "lbl_ExtesionReadModuleSN"
        Me.lbl_ExtesionReadModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ExtesionReadModuleSN.TabIndex = 881
        Me.lbl_ExtesionReadModuleSN.Text = " - - - "
        Me.lbl_ExtesionReadModuleSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AIM_SN_Text
        '
        Me.lbl_AIM_SN_Text.AutoSize = True
        Me.lbl_AIM_SN_Text.Location = New System.Drawing.Point(846, 591)
        Me.lbl_AIM_SN_Text.Name = "lbl_AIM_SN_Text"
        Me.lbl_AIM_SN_Text.Size = New System.Drawing.Size(49, 13)
        Me.lbl_AIM_SN_Text.TabIndex = 880
        Me.lbl_AIM_SN_Text.Text = "AIM S/N"
        Me.lbl_AIM_SN_Text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadModuleSNIntoExpectedModuleSN
        '
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(453, 604)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Name = "btn_MigrateReadModuleSNIntoExpectedModuleSN"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Size = New System.Drawing.Size(256, 42)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.TabIndex = 791
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.UseVisualStyleBackColor = True
        '
        'lbl_AIMReadModuleSN
        '
        Me.lbl_AIMReadModuleSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_AIMReadModuleSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AIMReadModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AIMReadModuleSN.Location = New System.Drawing.Point(839, 604)
        Me.lbl_AIMReadModuleSN.Name = "lbl_AIMReadModuleSN"
        Me.lbl_AIMReadModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.lbl_AIMReadModuleSN.TabIndex = 879
        Me.lbl_AIMReadModuleSN.Text = " - - - "
        Me.lbl_AIMReadModuleSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp05
        '
        Me.lbl_InterlockNameComp05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp05.Location = New System.Drawing.Point(472, 340)
        Me.lbl_InterlockNameComp05.Name = "lbl_InterlockNameComp05"
        Me.lbl_InterlockNameComp05.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp05.TabIndex = 878
        Me.lbl_InterlockNameComp05.Text = "- - -"
        Me.lbl_InterlockNameComp05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp04
        '
        Me.lbl_InterlockNameComp04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp04.Location = New System.Drawing.Point(325, 340)
        Me.lbl_InterlockNameComp04.Name = "lbl_InterlockNameComp04"
        Me.lbl_InterlockNameComp04.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp04.TabIndex = 872
        Me.lbl_InterlockNameComp04.Text = "- - -"
        Me.lbl_InterlockNameComp04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp03
        '
        Me.lbl_InterlockNameComp03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp03.Location = New System.Drawing.Point(261, 340)
        Me.lbl_InterlockNameComp03.Name = "lbl_InterlockNameComp03"
        Me.lbl_InterlockNameComp03.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp03.TabIndex = 871
        Me.lbl_InterlockNameComp03.Text = "- - -"
        Me.lbl_InterlockNameComp03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp02
        '
        Me.lbl_InterlockNameComp02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp02.Location = New System.Drawing.Point(197, 340)
        Me.lbl_InterlockNameComp02.Name = "lbl_InterlockNameComp02"
        Me.lbl_InterlockNameComp02.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp02.TabIndex = 870
        Me.lbl_InterlockNameComp02.Text = "- - -"
        Me.lbl_InterlockNameComp02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp01
        '
        Me.lbl_InterlockNameComp01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp01.Location = New System.Drawing.Point(133, 340)
        Me.lbl_InterlockNameComp01.Name = "lbl_InterlockNameComp01"
        Me.lbl_InterlockNameComp01.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp01.TabIndex = 869
        Me.lbl_InterlockNameComp01.Text = "- - -"
        Me.lbl_InterlockNameComp01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator05
        '
        Me.lbl_Comparator05.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator05.Location = New System.Drawing.Point(472, 401)
        Me.lbl_Comparator05.Name = "lbl_Comparator05"
        Me.lbl_Comparator05.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator05.TabIndex = 865
        Me.lbl_Comparator05.Text = "CH 5 (X1)"
        Me.lbl_Comparator05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator04
        '
        Me.lbl_Comparator04.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator04.Location = New System.Drawing.Point(325, 401)
        Me.lbl_Comparator04.Name = "lbl_Comparator04"
        Me.lbl_Comparator04.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator04.TabIndex = 862
        Me.lbl_Comparator04.Text = "CH 4 (X23)"
        Me.lbl_Comparator04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator03
        '
        Me.lbl_Comparator03.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator03.Location = New System.Drawing.Point(261, 401)
        Me.lbl_Comparator03.Name = "lbl_Comparator03"
        Me.lbl_Comparator03.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator03.TabIndex = 861
        Me.lbl_Comparator03.Text = "CH 3 (X10)"
        Me.lbl_Comparator03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator02
        '
        Me.lbl_Comparator02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator02.Location = New System.Drawing.Point(197, 401)
        Me.lbl_Comparator02.Name = "lbl_Comparator02"
        Me.lbl_Comparator02.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator02.TabIndex = 860
        Me.lbl_Comparator02.Text = "CH 2 (X22)"
        Me.lbl_Comparator02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator01
        '
        Me.lbl_Comparator01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator01.Location = New System.Drawing.Point(133, 401)
        Me.lbl_Comparator01.Name = "lbl_Comparator01"
        Me.lbl_Comparator01.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator01.TabIndex = 859
        Me.lbl_Comparator01.Text = "CH 1 (X11)"
        Me.lbl_Comparator01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue04
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue04.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Location = New System.Drawing.Point(325, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Name = "lbl_ComparatorModuleNegThresholdSetValue04"
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue04.TabIndex = 855
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue03
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue03.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Location = New System.Drawing.Point(261, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Name = "lbl_ComparatorModuleNegThresholdSetValue03"
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue03.TabIndex = 850
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue02
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue02.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Location = New System.Drawing.Point(197, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Name = "lbl_ComparatorModuleNegThresholdSetValue02"
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue02.TabIndex = 849
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue01
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue01.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Location = New System.Drawing.Point(133, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Name = "lbl_ComparatorModuleNegThresholdSetValue01"
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue01.TabIndex = 848
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue04
        '
        Me.lbl_ComparatorModulePosThresholdSetValue04.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue04.Location = New System.Drawing.Point(325, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue04.Name = "lbl_ComparatorModulePosThresholdSetValue04"
    End Sub
End Class
End Namespace
