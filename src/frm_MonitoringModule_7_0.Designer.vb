Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MonitoringModule_7_0
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlp_Values = New System.Windows.Forms.TableLayoutPanel()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_MMReadModuleSN = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_MMReadModuleSN = New System.Windows.Forms.Label()
        Me.lbl_NoInterlock = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_NoInterlock = New System.Windows.Forms.Label()
        Me.lbl_Optic0 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Optic0 = New System.Windows.Forms.Label()
        Me.lbl_Optic1 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Optic1 = New System.Windows.Forms.Label()
        Me.lbl_TriplineMEmorized = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_TriplineMEmorized = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModulePowerNeg15_0V = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_ModulePowerNeg15_0V = New System.Windows.Forms.Label()
        Me.lbl_ModulePowerPos15_0V = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_ModulePowerPos15_0V = New System.Windows.Forms.Label()
        Me.lbl_ModulePowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_ModulePowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModulePowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_ModulePowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValue01 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_MeasuredValue01 = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValue02 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_MeasuredValue02 = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValue03 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_MeasuredValue03 = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValue04 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_MeasuredValue04 = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValue05 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_MeasuredValue05 = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValue06 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_MeasuredValue06 = New System.Windows.Forms.Label()
        Me.lbl_HV_X1minusX2 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_HV_X1minusX2 = New System.Windows.Forms.Label()
        Me.lbl_HV_X3minusX4 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_HV_X3minusX4 = New System.Windows.Forms.Label()
        Me.lbl_HV_X5minusX6 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_HV_X5minusX6 = New System.Windows.Forms.Label()
        Me.tbo_ComparatorToleranceBand = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_ComparatorToleranceBand = New System.Windows.Forms.Label()
        Me.tbo_lbl_ThresholdExpValue_CH1_2 = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2 = New System.Windows.Forms.Label()
        Me.lbl_ThresholdMeasValue_CH1_2 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH1_2 = New System.Windows.Forms.Label()
        Me.tbo_lbl_ThresholdExpValue_CH3_4 = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4 = New System.Windows.Forms.Label()
        Me.lbl_ThresholdMeasValue_CH3_4 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH3_4 = New System.Windows.Forms.Label()
        Me.tbo_lbl_ThresholdExpValue_CH5_6 = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6 = New System.Windows.Forms.Label()
        Me.lbl_ThresholdMeasValue_CH5_6 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH5_6 = New System.Windows.Forms.Label()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.tlp_Values.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp_Values
        '
        Me.tlp_Values.AutoScroll = True
        Me.tlp_Values.ColumnCount = 2
        Me.tlp_Values.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Values.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_ModuleName, 0, 0)
        Me.tlp_Values.Controls.Add(Me.tbo_ModuleName, 1, 0)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_MMReadModuleSN, 0, 1)
        Me.tlp_Values.Controls.Add(Me.lbl_MMReadModuleSN, 1, 1)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_NoInterlock, 0, 2)
        Me.tlp_Values.Controls.Add(Me.lbl_NoInterlock, 1, 2)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Optic0, 0, 3)
        Me.tlp_Values.Controls.Add(Me.lbl_Optic0, 1, 3)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Optic1, 0, 4)
        Me.tlp_Values.Controls.Add(Me.lbl_Optic1, 1, 4)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_TriplineMEmorized, 0, 5)
        Me.tlp_Values.Controls.Add(Me.lbl_TriplineMEmorized, 1, 5)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_USIInHighspeed, 0, 6)
        Me.tlp_Values.Controls.Add(Me.lbl_USIInHighspeed, 1, 6)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_ModulePowerNeg15_0V, 0, 7)
        Me.tlp_Values.Controls.Add(Me.lbl_ModulePowerNeg15_0V, 1, 7)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_ModulePowerPos15_0V, 0, 8)
        Me.tlp_Values.Controls.Add(Me.lbl_ModulePowerPos15_0V, 1, 8)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_ModulePowerPos5_0V, 0, 9)
        Me.tlp_Values.Controls.Add(Me.lbl_ModulePowerPos5_0V, 1, 9)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_ModulePowerPos3_3V, 0, 10)
        Me.tlp_Values.Controls.Add(Me.lbl_ModulePowerPos3_3V, 1, 10)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_MeasuredValue01, 0, 11)
        Me.tlp_Values.Controls.Add(Me.lbl_MeasuredValue01, 1, 11)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_MeasuredValue02, 0, 12)
        Me.tlp_Values.Controls.Add(Me.lbl_MeasuredValue02, 1, 12)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_MeasuredValue03, 0, 13)
        Me.tlp_Values.Controls.Add(Me.lbl_MeasuredValue03, 1, 13)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_MeasuredValue04, 0, 14)
        Me.tlp_Values.Controls.Add(Me.lbl_MeasuredValue04, 1, 14)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_MeasuredValue05, 0, 15)
        Me.tlp_Values.Controls.Add(Me.lbl_MeasuredValue05, 1, 15)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_MeasuredValue06, 0, 16)
        Me.tlp_Values.Controls.Add(Me.lbl_MeasuredValue06, 1, 16)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_HV_X1minusX2, 0, 17)
        Me.tlp_Values.Controls.Add(Me.lbl_HV_X1minusX2, 1, 17)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_HV_X3minusX4, 0, 18)
        Me.tlp_Values.Controls.Add(Me.lbl_HV_X3minusX4, 1, 18)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_HV_X5minusX6, 0, 19)
        Me.tlp_Values.Controls.Add(Me.lbl_HV_X5minusX6, 1, 19)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_ComparatorToleranceBand, 0, 20)
        Me.tlp_Values.Controls.Add(Me.tbo_ComparatorToleranceBand, 1, 20)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2, 0, 21)
        Me.tlp_Values.Controls.Add(Me.tbo_lbl_ThresholdExpValue_CH1_2, 1, 21)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_ThresholdMeasValue_CH1_2, 0, 22)
        Me.tlp_Values.Controls.Add(Me.lbl_ThresholdMeasValue_CH1_2, 1, 22)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4, 0, 23)
        Me.tlp_Values.Controls.Add(Me.tbo_lbl_ThresholdExpValue_CH3_4, 1, 23)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_ThresholdMeasValue_CH3_4, 0, 24)
        Me.tlp_Values.Controls.Add(Me.lbl_ThresholdMeasValue_CH3_4, 1, 24)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6, 0, 25)
        Me.tlp_Values.Controls.Add(Me.tbo_lbl_ThresholdExpValue_CH5_6, 1, 25)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_ThresholdMeasValue_CH5_6, 0, 26)
        Me.tlp_Values.Controls.Add(Me.lbl_ThresholdMeasValue_CH5_6, 1, 26)
        Me.tlp_Values.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_Values.Name = "tlp_Values"
        Me.tlp_Values.RowCount = 27
        '
        'lbl_Caption_tbo_ModuleName
        '
        Me.lbl_Caption_tbo_ModuleName.AutoSize = True
        Me.lbl_Caption_tbo_ModuleName.Name = "lbl_Caption_tbo_ModuleName"
        Me.lbl_Caption_tbo_ModuleName.Text = "Module name"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Width = 150
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        '
        'lbl_Caption_lbl_MMReadModuleSN
        '
        Me.lbl_Caption_lbl_MMReadModuleSN.AutoSize = True
        Me.lbl_Caption_lbl_MMReadModuleSN.Name = "lbl_Caption_lbl_MMReadModuleSN"
        Me.lbl_Caption_lbl_MMReadModuleSN.Text = "Read module serial number"
        '
        'lbl_MMReadModuleSN
        '
        Me.lbl_MMReadModuleSN.AutoSize = True
        Me.lbl_MMReadModuleSN.Name = "lbl_MMReadModuleSN"
        '
        'lbl_Caption_lbl_NoInterlock
        '
        Me.lbl_Caption_lbl_NoInterlock.AutoSize = True
        Me.lbl_Caption_lbl_NoInterlock.Name = "lbl_Caption_lbl_NoInterlock"
        Me.lbl_Caption_lbl_NoInterlock.Text = "Interlock"
        '
        'lbl_NoInterlock
        '
        Me.lbl_NoInterlock.AutoSize = True
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        '
        'lbl_Caption_lbl_Optic0
        '
        Me.lbl_Caption_lbl_Optic0.AutoSize = True
        Me.lbl_Caption_lbl_Optic0.Name = "lbl_Caption_lbl_Optic0"
        Me.lbl_Caption_lbl_Optic0.Text = "External interlock"
        '
        'lbl_Optic0
        '
        Me.lbl_Optic0.AutoSize = True
        Me.lbl_Optic0.Name = "lbl_Optic0"
        '
        'lbl_Caption_lbl_Optic1
        '
        Me.lbl_Caption_lbl_Optic1.AutoSize = True
        Me.lbl_Caption_lbl_Optic1.Name = "lbl_Caption_lbl_Optic1"
        Me.lbl_Caption_lbl_Optic1.Text = "Quench"
        '
        'lbl_Optic1
        '
        Me.lbl_Optic1.AutoSize = True
        Me.lbl_Optic1.Name = "lbl_Optic1"
        '
        'lbl_Caption_lbl_TriplineMEmorized
        '
        Me.lbl_Caption_lbl_TriplineMEmorized.AutoSize = True
        Me.lbl_Caption_lbl_TriplineMEmorized.Name = "lbl_Caption_lbl_TriplineMEmorized"
        Me.lbl_Caption_lbl_TriplineMEmorized.Text = "Tripline memorized"
        '
        'lbl_TriplineMEmorized
        '
        Me.lbl_TriplineMEmorized.AutoSize = True
        Me.lbl_TriplineMEmorized.Name = "lbl_TriplineMEmorized"
        '
        'lbl_Caption_lbl_USIInHighspeed
        '
        Me.lbl_Caption_lbl_USIInHighspeed.AutoSize = True
        Me.lbl_Caption_lbl_USIInHighspeed.Name = "lbl_Caption_lbl_USIInHighspeed"
        Me.lbl_Caption_lbl_USIInHighspeed.Text = "USI highspeed"
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.AutoSize = True
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        '
        'lbl_Caption_lbl_ModulePowerNeg15_0V
        '
        Me.lbl_Caption_lbl_ModulePowerNeg15_0V.AutoSize = True
        Me.lbl_Caption_lbl_ModulePowerNeg15_0V.Name = "lbl_Caption_lbl_ModulePowerNeg15_0V"
        Me.lbl_Caption_lbl_ModulePowerNeg15_0V.Text = "Module power -15.0 V"
        '
        'lbl_ModulePowerNeg15_0V
        '
        Me.lbl_ModulePowerNeg15_0V.AutoSize = True
        Me.lbl_ModulePowerNeg15_0V.Name = "lbl_ModulePowerNeg15_0V"
        '
        'lbl_Caption_lbl_ModulePowerPos15_0V
        '
        Me.lbl_Caption_lbl_ModulePowerPos15_0V.AutoSize = True
        Me.lbl_Caption_lbl_ModulePowerPos15_0V.Name = "lbl_Caption_lbl_ModulePowerPos15_0V"
        Me.lbl_Caption_lbl_ModulePowerPos15_0V.Text = "Module power +15.0 V"
        '
        'lbl_ModulePowerPos15_0V
        '
        Me.lbl_ModulePowerPos15_0V.AutoSize = True
        Me.lbl_ModulePowerPos15_0V.Name = "lbl_ModulePowerPos15_0V"
        '
        'lbl_Caption_lbl_ModulePowerPos5_0V
        '
        Me.lbl_Caption_lbl_ModulePowerPos5_0V.AutoSize = True
        Me.lbl_Caption_lbl_ModulePowerPos5_0V.Name = "lbl_Caption_lbl_ModulePowerPos5_0V"
        Me.lbl_Caption_lbl_ModulePowerPos5_0V.Text = "Module power +5.0 V"
        '
        'lbl_ModulePowerPos5_0V
        '
        Me.lbl_ModulePowerPos5_0V.AutoSize = True
        Me.lbl_ModulePowerPos5_0V.Name = "lbl_ModulePowerPos5_0V"
        '
        'lbl_Caption_lbl_ModulePowerPos3_3V
        '
        Me.lbl_Caption_lbl_ModulePowerPos3_3V.AutoSize = True
        Me.lbl_Caption_lbl_ModulePowerPos3_3V.Name = "lbl_Caption_lbl_ModulePowerPos3_3V"
        Me.lbl_Caption_lbl_ModulePowerPos3_3V.Text = "Module power +3.3 V"
        '
        'lbl_ModulePowerPos3_3V
        '
        Me.lbl_ModulePowerPos3_3V.AutoSize = True
        Me.lbl_ModulePowerPos3_3V.Name = "lbl_ModulePowerPos3_3V"
        '
        'lbl_Caption_lbl_MeasuredValue01
        '
        Me.lbl_Caption_lbl_MeasuredValue01.AutoSize = True
        Me.lbl_Caption_lbl_MeasuredValue01.Name = "lbl_Caption_lbl_MeasuredValue01"
        Me.lbl_Caption_lbl_MeasuredValue01.Text = "Measured value CH1 [V]"
        '
        'lbl_MeasuredValue01
        '
        Me.lbl_MeasuredValue01.AutoSize = True
        Me.lbl_MeasuredValue01.Name = "lbl_MeasuredValue01"
        '
        'lbl_Caption_lbl_MeasuredValue02
        '
        Me.lbl_Caption_lbl_MeasuredValue02.AutoSize = True
        Me.lbl_Caption_lbl_MeasuredValue02.Name = "lbl_Caption_lbl_MeasuredValue02"
        Me.lbl_Caption_lbl_MeasuredValue02.Text = "Measured value CH2 [V]"
        '
        'lbl_MeasuredValue02
        '
        Me.lbl_MeasuredValue02.AutoSize = True
        Me.lbl_MeasuredValue02.Name = "lbl_MeasuredValue02"
        '
        'lbl_Caption_lbl_MeasuredValue03
        '
        Me.lbl_Caption_lbl_MeasuredValue03.AutoSize = True
        Me.lbl_Caption_lbl_MeasuredValue03.Name = "lbl_Caption_lbl_MeasuredValue03"
        Me.lbl_Caption_lbl_MeasuredValue03.Text = "Measured value CH3 [V]"
        '
        'lbl_MeasuredValue03
        '
        Me.lbl_MeasuredValue03.AutoSize = True
        Me.lbl_MeasuredValue03.Name = "lbl_MeasuredValue03"
        '
        'lbl_Caption_lbl_MeasuredValue04
        '
        Me.lbl_Caption_lbl_MeasuredValue04.AutoSize = True
        Me.lbl_Caption_lbl_MeasuredValue04.Name = "lbl_Caption_lbl_MeasuredValue04"
        Me.lbl_Caption_lbl_MeasuredValue04.Text = "Measured value CH4 [V]"
        '
        'lbl_MeasuredValue04
        '
        Me.lbl_MeasuredValue04.AutoSize = True
        Me.lbl_MeasuredValue04.Name = "lbl_MeasuredValue04"
        '
        'lbl_Caption_lbl_MeasuredValue05
        '
        Me.lbl_Caption_lbl_MeasuredValue05.AutoSize = True
        Me.lbl_Caption_lbl_MeasuredValue05.Name = "lbl_Caption_lbl_MeasuredValue05"
        Me.lbl_Caption_lbl_MeasuredValue05.Text = "Measured value CH5 [V]"
        '
        'lbl_MeasuredValue05
        '
        Me.lbl_MeasuredValue05.AutoSize = True
        Me.lbl_MeasuredValue05.Name = "lbl_MeasuredValue05"
        '
        'lbl_Caption_lbl_MeasuredValue06
        '
        Me.lbl_Caption_lbl_MeasuredValue06.AutoSize = True
        Me.lbl_Caption_lbl_MeasuredValue06.Name = "lbl_Caption_lbl_MeasuredValue06"
        Me.lbl_Caption_lbl_MeasuredValue06.Text = "Measured value CH6 [V]"
        '
        'lbl_MeasuredValue06
        '
        Me.lbl_MeasuredValue06.AutoSize = True
        Me.lbl_MeasuredValue06.Name = "lbl_MeasuredValue06"
        '
        'lbl_Caption_lbl_HV_X1minusX2
        '
        Me.lbl_Caption_lbl_HV_X1minusX2.AutoSize = True
        Me.lbl_Caption_lbl_HV_X1minusX2.Name = "lbl_Caption_lbl_HV_X1minusX2"
        Me.lbl_Caption_lbl_HV_X1minusX2.Text = "HV X1 - X2 [V]"
        '
        'lbl_HV_X1minusX2
        '
        Me.lbl_HV_X1minusX2.AutoSize = True
        Me.lbl_HV_X1minusX2.Name = "lbl_HV_X1minusX2"
        '
        'lbl_Caption_lbl_HV_X3minusX4
        '
        Me.lbl_Caption_lbl_HV_X3minusX4.AutoSize = True
        Me.lbl_Caption_lbl_HV_X3minusX4.Name = "lbl_Caption_lbl_HV_X3minusX4"
        Me.lbl_Caption_lbl_HV_X3minusX4.Text = "HV X3 - X4 [V]"
        '
        'lbl_HV_X3minusX4
        '
        Me.lbl_HV_X3minusX4.AutoSize = True
        Me.lbl_HV_X3minusX4.Name = "lbl_HV_X3minusX4"
        '
        'lbl_Caption_lbl_HV_X5minusX6
        '
        Me.lbl_Caption_lbl_HV_X5minusX6.AutoSize = True
        Me.lbl_Caption_lbl_HV_X5minusX6.Name = "lbl_Caption_lbl_HV_X5minusX6"
        Me.lbl_Caption_lbl_HV_X5minusX6.Text = "HV X5 - X6 [V]"
        '
        'lbl_HV_X5minusX6
        '
        Me.lbl_HV_X5minusX6.AutoSize = True
        Me.lbl_HV_X5minusX6.Name = "lbl_HV_X5minusX6"
        '
        'lbl_Caption_tbo_ComparatorToleranceBand
        '
        Me.lbl_Caption_tbo_ComparatorToleranceBand.AutoSize = True
        Me.lbl_Caption_tbo_ComparatorToleranceBand.Name = "lbl_Caption_tbo_ComparatorToleranceBand"
        Me.lbl_Caption_tbo_ComparatorToleranceBand.Text = "Comparator tolerance band [mV]"
        '
        'tbo_ComparatorToleranceBand
        '
        Me.tbo_ComparatorToleranceBand.Width = 150
        Me.tbo_ComparatorToleranceBand.Name = "tbo_ComparatorToleranceBand"
        '
        'lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2
        '
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2.AutoSize = True
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2.Name = "lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2"
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2.Text = "Expected threshold CH1/2"
        '
        'tbo_lbl_ThresholdExpValue_CH1_2
        '
        Me.tbo_lbl_ThresholdExpValue_CH1_2.Width = 150
        Me.tbo_lbl_ThresholdExpValue_CH1_2.Name = "tbo_lbl_ThresholdExpValue_CH1_2"
        '
        'lbl_Caption_lbl_ThresholdMeasValue_CH1_2
        '
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH1_2.AutoSize = True
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH1_2.Name = "lbl_Caption_lbl_ThresholdMeasValue_CH1_2"
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH1_2.Text = "Measured threshold CH1/2 [V]"
        '
        'lbl_ThresholdMeasValue_CH1_2
        '
        Me.lbl_ThresholdMeasValue_CH1_2.AutoSize = True
        Me.lbl_ThresholdMeasValue_CH1_2.Name = "lbl_ThresholdMeasValue_CH1_2"
        '
        'lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4
        '
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4.AutoSize = True
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4.Name = "lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4"
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4.Text = "Expected threshold CH3/4"
        '
        'tbo_lbl_ThresholdExpValue_CH3_4
        '
        Me.tbo_lbl_ThresholdExpValue_CH3_4.Width = 150
        Me.tbo_lbl_ThresholdExpValue_CH3_4.Name = "tbo_lbl_ThresholdExpValue_CH3_4"
        '
        'lbl_Caption_lbl_ThresholdMeasValue_CH3_4
        '
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH3_4.AutoSize = True
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH3_4.Name = "lbl_Caption_lbl_ThresholdMeasValue_CH3_4"
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH3_4.Text = "Measured threshold CH3/4 [V]"
        '
        'lbl_ThresholdMeasValue_CH3_4
        '
        Me.lbl_ThresholdMeasValue_CH3_4.AutoSize = True
        Me.lbl_ThresholdMeasValue_CH3_4.Name = "lbl_ThresholdMeasValue_CH3_4"
        '
        'lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6
        '
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6.AutoSize = True
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6.Name = "lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6"
        Me.lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6.Text = "Expected threshold CH5/6"
        '
        'tbo_lbl_ThresholdExpValue_CH5_6
        '
        Me.tbo_lbl_ThresholdExpValue_CH5_6.Width = 150
        Me.tbo_lbl_ThresholdExpValue_CH5_6.Name = "tbo_lbl_ThresholdExpValue_CH5_6"
        '
        'lbl_Caption_lbl_ThresholdMeasValue_CH5_6
        '
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH5_6.AutoSize = True
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH5_6.Name = "lbl_Caption_lbl_ThresholdMeasValue_CH5_6"
        Me.lbl_Caption_lbl_ThresholdMeasValue_CH5_6.Text = "Measured threshold CH5/6 [V]"
        '
        'lbl_ThresholdMeasValue_CH5_6
        '
        Me.lbl_ThresholdMeasValue_CH5_6.AutoSize = True
        Me.lbl_ThresholdMeasValue_CH5_6.Name = "lbl_ThresholdMeasValue_CH5_6"
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.Dock = System.Windows.Forms.DockStyle.Right
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.Width = 300
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Dock = System.Windows.Forms.DockStyle.Top
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Text = "Add configuration to parameters"
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Dock = System.Windows.Forms.DockStyle.Top
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Text = "Live view"
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 1000
        '
        'frm_MonitoringModule_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(860, 700)
        Me.Controls.Add(Me.tlp_Values)
        Me.Controls.Add(Me.InterlocklistControl)
        Me.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.Name = "frm_MonitoringModule_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "Monitoring module 7.0"
        Me.tlp_Values.ResumeLayout(False)
        Me.tlp_Values.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlp_Values As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_MMReadModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_MMReadModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_Optic0 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Optic0 As System.Windows.Forms.Label
    Friend WithEvents lbl_Optic1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Optic1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TriplineMEmorized As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_TriplineMEmorized As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModulePowerNeg15_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_ModulePowerNeg15_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModulePowerPos15_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_ModulePowerPos15_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModulePowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_ModulePowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModulePowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_ModulePowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_MeasuredValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_MeasuredValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_MeasuredValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_MeasuredValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValue05 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_MeasuredValue05 As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValue06 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_MeasuredValue06 As System.Windows.Forms.Label
    Friend WithEvents lbl_HV_X1minusX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_HV_X1minusX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HV_X3minusX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_HV_X3minusX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_HV_X5minusX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_HV_X5minusX6 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_ComparatorToleranceBand As System.Windows.Forms.Label
    Friend WithEvents tbo_lbl_ThresholdExpValue_CH1_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_lbl_ThresholdExpValue_CH1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdMeasValue_CH1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_ThresholdMeasValue_CH1_2 As System.Windows.Forms.Label
    Friend WithEvents tbo_lbl_ThresholdExpValue_CH3_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_lbl_ThresholdExpValue_CH3_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdMeasValue_CH3_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_ThresholdMeasValue_CH3_4 As System.Windows.Forms.Label
    Friend WithEvents tbo_lbl_ThresholdExpValue_CH5_6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_lbl_ThresholdExpValue_CH5_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdMeasValue_CH5_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_ThresholdMeasValue_CH5_6 As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
End Class
End Namespace
