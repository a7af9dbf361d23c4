' Sets up the controller configuration tab of the form and handles its live-view switch, the two
' set-value write buttons and the write-configuration button. ControllerConfiguration_InitControls
' fills every multiplexer selector with its source names and puts the PI, PWM, water valve and
' water measurement controls into a collapsed default state. It ends by toggling
' chk_ControllerLiveView, so chk_ControllerLiveView_CheckedChanged pushes the live-view flag into
' the tab's controls. The set-value buttons first run tbo_SetValueX_Leave to range-check and
' format their text box, then queue a "WR" command for the module at strctModulePosition.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Public Form specific Methods that are called by other forms"

#Region "Special Handled Form Specific Thingy"

#Region "Form Specific Globals"

#Region "Form specific global Constants"

#End Region

#Region "Form Specific Global Variables"

#End Region

#End Region

#Region "From Specific structures, enums and so on"

#End Region

#Region "Config Tab Controlsconfiguration (executed from btn_connect_click)"
    ''' <summary>
    ''' Fills each selector and sets the expand, invert and name properties for the tab's controls.
    ''' It finishes by forcing live view off through the CheckedChanged handler. It clears each list
    ''' before adding, so calling it again rebuilds the lists rather than appending to them.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        '-------------------------------OUR CONFIGURATION HERE-----------------------------------------
        'Controller 1 Setvalue
        muxc_SetValueC1.pcboMuxItems.Clear()
        ' Every selector list starts with "Disabled", followed by the two FSP set values and the
        ' 20-bit high-speed port entry. After that the lists differ, so a given name can sit at a
        ' different position in different selectors.
        muxc_SetValueC1.pcboMuxItems.Add("Disabled")
        muxc_SetValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_SetValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        ' Each selector shows its expand button but starts collapsed; the same pattern repeats for
        ' the controls below.
        muxc_SetValueC1.pbExpandControlButtonVisible = True
        muxc_SetValueC1.pbchk_ExpandControl = False
        muxc_SetValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_SetValueC1.psControlName = "Setvalue Contr.1"
        'Controller 1 Actualvalue
        muxc_ActualValueC1.pcboMuxItems.Clear()
        ' The actual-value lists put an "Unused" entry at position four, where the set-value lists
        ' put the other controller's P part.
        muxc_ActualValueC1.pcboMuxItems.Add("Disabled")
        muxc_ActualValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_ActualValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Reveived(20b)")
        ' The temperature and water flow channels appear only in the two actual-value lists.
        muxc_ActualValueC1.pcboMuxItems.Add("Unused")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_A")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_B")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_C")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_D")
        muxc_ActualValueC1.pcboMuxItems.Add("Waterflow_CH1")
        muxc_ActualValueC1.pcboMuxItems.Add("Waterflow_CH2")
        ' Like the set-value list, controller 1's actual value offers only controller 2's PI part.
        muxc_ActualValueC1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_ActualValueC1.pbExpandControlButtonVisible = True
        muxc_ActualValueC1.pbchk_ExpandControl = False
        muxc_ActualValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC1.psControlName = "Actualvalue Contr.1"
        'Controller 2 Setvalue
        muxc_SetValueC2.pcboMuxItems.Clear()
        ' Mirrors the controller 1 set-value list with the controller numbers swapped.
        muxc_SetValueC2.pcboMuxItems.Add("Disabled")
        muxc_SetValueC2.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_SetValueC2.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_SetValueC2.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_SetValueC2.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_SetValueC2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_SetValueC2.pbExpandControlButtonVisible = True
        muxc_SetValueC2.pbchk_ExpandControl = False
        muxc_SetValueC2.pbInvertedOutputCheckBoxVisible = True
        muxc_SetValueC2.psControlName = "Setvalue Contr.2"
        'Controller 2 Actualvalue
        muxc_ActualValueC2.pcboMuxItems.Clear()
        muxc_ActualValueC2.pcboMuxItems.Add("Disabled")
        muxc_ActualValueC2.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_ActualValueC2.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_ActualValueC2.pcboMuxItems.Add("Unused")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_A")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_B")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_C")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_D")
        muxc_ActualValueC2.pcboMuxItems.Add("Waterflow_CH1")
        muxc_ActualValueC2.pcboMuxItems.Add("Waterflow_CH2")
        muxc_ActualValueC2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_ActualValueC2.pbExpandControlButtonVisible = True
        muxc_ActualValueC2.pbchk_ExpandControl = False
        muxc_ActualValueC2.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC2.psControlName = "Actualvalue Contr.2"
        'Adder 1 Summand 1
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' The adder inputs can draw on both controllers' parts.
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_Adder1Summand1.pcboMuxItems.Add("Unused")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 In 1"
        'Adder 1 Summand 2
        muxc_Adder1Summand2.pcboMuxItems.Clear()
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_Adder1Summand2.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_Adder1Summand2.pcboMuxItems.Add("Unused")
        ' Summand 2 lists controller 2's parts before controller 1's, the reverse of summand 1.
        ' The same name therefore sits at a different position in the two adder lists.
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 In 2"
        'PWM INPUT
        muxc_PWMSetValue_0.pcboMuxItems.Clear()
        ' The PWM input list adds "Ud Correction" and "AdderSumOut" to the sources offered to the
        ' adder inputs.
        muxc_PWMSetValue_0.pcboMuxItems.Add("Disabled")
        muxc_PWMSetValue_0.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_PWMSetValue_0.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ud Correction")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("AdderSumOut")
        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_PWMSetValue_0.pbExpandControlButtonVisible = True
        muxc_PWMSetValue_0.pbchk_ExpandControl = False
        muxc_PWMSetValue_0.pbInvertedOutputCheckBoxVisible = True
        muxc_PWMSetValue_0.psControlName = "PWM In"
        ' The PWM control has no selector list; it only gets collapsed and receives its default
        ' frequency and ±10 output limits.
        pwmc_PWM1.pbchk_ExpandControl = False
        pwmc_PWM1.pdOutputFrequency = 2
        pwmc_PWM1.pdUoMaxValue = 10
        pwmc_PWM1.pdUoMinValue = -10
        pwmc_PWM1.psControlName = "PWM Control"
        ' Runs after the four PWM defaults above are assigned. Moving it earlier would run it
        ' before those values are in place.
        pwmc_PWM1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'Water Valve Control
        muxc_WaterValve.pcboMuxItems.Clear()
        ' The water valve input offers the same sources as the PWM input, except "Unused" in place
        ' of "Ud Correction".
        muxc_WaterValve.pcboMuxItems.Add("Disabled")
        muxc_WaterValve.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_WaterValve.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_WaterValve.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_WaterValve.pcboMuxItems.Add("Unused")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_WaterValve.pcboMuxItems.Add("AdderSumOut")
        muxc_WaterValve.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_WaterValve.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_WaterValve.pbExpandControlButtonVisible = True
        muxc_WaterValve.pbchk_ExpandControl = False
        muxc_WaterValve.pbInvertedOutputCheckBoxVisible = True
        muxc_WaterValve.psControlName = "Watervalve In"
        wvc_WaterValveControl.psControlName = "Water Valve Control"
        wvc_WaterValveControl.pbchk_ExpandControl = False
        ' Looks up the two water measurement controls by name. The "00" format gives, for example,
        ' iControlNbr = 1 → "WaterMeasurementControl01". Both controls must exist on
        ' TabWaterFlowConfiguration under these names. A missing one makes Controls.Item return
        ' Nothing, and the property assignment then throws.
        For iControlNbr As Integer = 1 To 2
            ' These controls get live view switched on here and are not touched by the live-view
            ' checkbox handler afterwards.
            DirectCast(TabWaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & iControlNbr.ToString("00")), WaterMeasurementControl).pbLiveViewEnabled = True
            DirectCast(TabWaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & iControlNbr.ToString("00")), WaterMeasurementControl).pbExpandControlPossible = True
            DirectCast(TabWaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & iControlNbr.ToString("00")), WaterMeasurementControl).pbchk_ExpandControl = False
        Next iControlNbr
        'USI High Speed Transfer Channel
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Clear()
        ' The high-speed channel selectors draw from the ADC channels, direct and filtered, and
        ' from internal outputs, not from the FSP set values.
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_1_Direct")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_1_Filter")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_2_Direct")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_2_Filter")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_3_Direct")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_3_Filter")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_4_Direct")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_4_Filter")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_5_Direct")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("ADC_5_Filter")
        ' The trailing 'OUT' remarks mark entries that are internal outputs, not ADC inputs.
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("Controller_1_Difference") 'OUT
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("Addermux_1_OUT") 'OUT
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("PWM_Mux_Out") 'OUT
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("Ud_Corr_SetValue") 'OUT
        ' The upper selector ends with the 14-bit upper port entry, while the lower one ends with
        ' the 13-bit lower entry.
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbchk_ExpandControl = False
        ' Unlike every other selector on the tab, the two high-speed channel selectors hide the
        ' inverted-output checkbox.
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.psControlName = "USI Highword Ch."
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Clear()
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_1_Direct")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_1_Filter")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_2_Direct")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_2_Filter")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_3_Direct")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_3_Filter")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_4_Direct")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_4_Filter")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_5_Direct")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("ADC_5_Filter")
        ' The lower selector's internal outputs differ from the upper one's: it offers
        ' "Ud_Corr_Out" and "Addermux_2_OUT" instead of "Controller_1_Difference" and
        ' "PWM_Mux_Out".
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Ud_Corr_Out")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Ud_Corr_SetValue")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Addermux_2_OUT")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannelLower14Bits.psControlName = "USI Lowword Ch."
        'UD Value
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Clear()
        ' The UD actual value takes ADC channels, the two FSP set values or the adder sum, but no
        ' controller parts or high-speed port entries.
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_1_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_1_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_2_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_2_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_3_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_3_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_4_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_4_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_5_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_5_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("AdderSumOut")
        muxc_UdCorrection_0_ActualValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_0_ActualValue.pbchk_ExpandControl = False
        muxc_UdCorrection_0_ActualValue.pbInvertedOutputCheckBoxVisible = True
        muxc_UdCorrection_0_ActualValue.psControlName = "UD Value"
        'UD Setvalue
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Clear()
        ' The UD set value offers the same list as the water valve input.
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Unused")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("AdderSumOut")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_UdCorrection_0_CtrlValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_0_CtrlValue.pbchk_ExpandControl = False
        muxc_UdCorrection_0_CtrlValue.pbInvertedOutputCheckBoxVisible = True
        muxc_UdCorrection_0_CtrlValue.psControlName = "UD Setvalue"

        'Controller 1
        picc_PIController1.pbchk_ExpandControl = False
        ' Both PI controllers start collapsed with the static-value comparator off and the
        ' expert-mode checkbox hidden.
        picc_PIController1.pbExpandControlPossible = True
        picc_PIController1.psControlName = "PI Controller 1"
        picc_PIController1.pbStaticValueOutComparatorEnable = False
        picc_PIController1.pbchk_ExpertMode_Visible = False
        'Controller 2
        picc_PIController2.pbchk_ExpandControl = False
        picc_PIController2.pbExpandControlPossible = True
        picc_PIController2.psControlName = "PI Controller 2"
        picc_PIController2.pbStaticValueOutComparatorEnable = False
        picc_PIController2.pbchk_ExpertMode_Visible = False
        ' CheckedChanged fires only when the value actually changes. Setting True and then False
        ' therefore guarantees the handler runs at least once, and its last run sees False. If the
        ' box starts unchecked, both lines fire; if it starts checked, only the second does.
        ' Either way the caption, colour and every linked control end in the disabled state.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
    End Sub
#End Region

#Region "Config Tab Event Handlers"


#Region "Live View"
    ''' <summary>
    ''' Mirrors the checkbox state into its own caption and colour and into the live-view flag of
    ''' the tab's controls. It is driven both by the user and by the init sequence above.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        ' The sender must be a CheckBox, which holds because only chk_ControllerLiveView is wired
        ' to this handler.
        Dim pchk_LiveView As CheckBox = DirectCast(sender, CheckBox)
        If pchk_LiveView.Checked Then
            pchk_LiveView.BackColor = ProjectWideConstants.cColorLightGreen
            pchk_LiveView.Text = "Live View Enabled"
        Else
            pchk_LiveView.BackColor = ProjectWideConstants.cColorLightCoral
            pchk_LiveView.Text = "Live View Disabled"
        End If

        ' Only the controls assigned below follow the checkbox. muxc_WaterValve,
        ' wvc_WaterValveControl, pwmc_PWM1, the high-speed channel selectors and the water
        ' measurement controls are not changed here.
        muxc_SetValueC1.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_ActualValueC1.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_SetValueC2.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_ActualValueC2.pbLiveViewEnabled = pchk_LiveView.Checked
        dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = pchk_LiveView.Checked
        dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = pchk_LiveView.Checked
        picc_PIController1.pbLiveViewEnabled = pchk_LiveView.Checked
        picc_PIController2.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_Adder1Summand1.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_Adder1Summand2.pbLiveViewEnabled = pchk_LiveView.Checked
        mmc_Adder1.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_PWMSetValue_0.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = pchk_LiveView.Checked
        muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = pchk_LiveView.Checked
    End Sub


#End Region

#End Region

#End Region

#End Region

#Region "Set Value Write Events"

    ''' <summary>
    ''' The handler takes no parameters, which Visual Basic accepts for a Click event. It validates
    ''' the text box, then sends its value to the module.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        ' Runs the leave handler first so the text is range-checked and reformatted before
        ' conversion. Nothing is passed as e because the leave handler never reads it.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        ' Queues a "WR" command for the module identified by strctModulePosition. The text is
        ' parsed to a double and encoded by mod_Convert_DoubleToHexString. Its 11 and -11
        ' arguments match the limits used in the leave handler. The register name is passed
        ' exactly as written.
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", _
            strctModulePosition.iUSINr, _
            strctModulePosition.iModuleNr, _
            "FSP030_SetValue_A", _
            mod_Convert_DoubleToHexString( _
                mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32) _
            )
    End Sub
    ''' <summary>
    ''' Same sequence as the A button, for text box B and its own register name.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", _
            strctModulePosition.iUSINr, _
            strctModulePosition.iModuleNr, _
            "FSP031_SetValue_B", _
            mod_Convert_DoubleToHexString( _
                mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32) _
            )
    End Sub
    ''' <summary>
    ''' Range-checks and reformats a set-value text box when it loses focus. The write buttons also
    ''' call it directly before sending.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim ptbo_CurrentSender As TextBox = DirectCast(sender, TextBox)
        ' Drops the four-character prefix from the control name to get the label for the check.
        ' For example, "tbo_SetValueA" has 13 characters, so the rightmost 9 give "SetValueA".
        ' This relies on the text box names keeping a four-character prefix.
        Dim psCurrentName As String = mod_Functions_StringRight( _
                ptbo_CurrentSender.Name, _
                ptbo_CurrentSender.Name.Length - 4 _
            )
        ' Before the form has finished loading the text is left untouched. A write button pressed
        ' in that state would send the raw text.
        If bFormCompletelyLoaded Then
            ' Checks the text against the limits 11 and -11 and writes the result back to the box.
            ' The name taken from the control is passed in to build the message "The "SetValueA"
            ' must not". The "V" and "0.00" arguments are passed through with the value.
            ptbo_CurrentSender.Text = mod_Strings_CheckAndFormatValue( _
                ptbo_CurrentSender.Text, _
                11, _
                -11, _
                "The """ & psCurrentName & """ must not", _
                "V", _
                "0.00", _
                psCurrentName _
            )
        End If
    End Sub

#End Region

#Region "Config Tab"

#Region "Buttons region"
    ''' <summary>
    ''' Only hands off to SendControllerConfigTabParameters; this handler builds and sends nothing
    ''' itself.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoRAM.Click
        SendControllerConfigTabParameters()
    End Sub

#End Region

#End Region

#Region "PWM Configuration"

#End Region

End Class
End Namespace
