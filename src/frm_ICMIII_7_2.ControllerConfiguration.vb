' Sets up and drives the controller configuration tab of this form, filling the source lists of
' each multiplexer control, presetting the PI controllers, PWM, water valve and water flow
' controls, and showing the current interlock texts on the five channel labels.
' ControllerConfiguration_InitControls clears and refills every list and ends by toggling the live
' view check box, so its CheckedChanged handler applies the live view state to the live controls.
' Set values A and B are checked and formatted by the shared Leave handler, then converted and
' queued with the module position held in strctModulePosition. That formatting only happens once
' bFormCompletelyLoaded is set. The RAM write button hands all tab parameters to
' SendControllerConfigTabParameters.
Option Strict On
Option Explicit On
Imports System.Windows.Forms
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Events


Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    '''     Sets all labels in the controller configuration to the current interlock texts
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        ' The interlock control reads through shared state: set piInterlockBitIndex first, then
        ' call ReadInterlockDataFromInterlockList, then take psInterlockTFTDisplayedName.
        ' Reordering these steps would give a label the previous channel's text. Channel N uses
        ' bit index 2*(N-1), so channel 1 reads index 0 and channel 5 reads index 8.
        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel2.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel3.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel5.Text = InterlocklistControl.psInterlockTFTDisplayedName
    End Sub

    ''' <summary>
    ''' Each list is cleared before it is filled, so running this again rebuilds the lists instead
    ''' of appending duplicates. The position of an entry is its index in the list, so inserting or
    ''' reordering entries changes which index each source name has.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()

        muxc_SetValueC1.pcboMuxItems.Clear()
        muxc_SetValueC1.pcboMuxItems.Add("Disabled")
        muxc_SetValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_SetValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_SetValueC1.pbExpandControlButtonVisible = True
        muxc_SetValueC1.pbchk_ExpandControl = False
        muxc_SetValueC1.pbInvertedOutputCheckBoxVisible = True
        ' psControlName is the caption of the control. The expand state starts collapsed here and
        ' in every block below.
        muxc_SetValueC1.psControlName = "Setvalue Contr.1"

        ' Actual value sources add an "Unused" slot at index 4, followed by the sensor and water
        ' flow channels. The only controller output offered is the other controller's PI part, at
        ' index 11.
        muxc_ActualValueC1.pcboMuxItems.Clear()
        muxc_ActualValueC1.pcboMuxItems.Add("Disabled")
        muxc_ActualValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_ActualValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_ActualValueC1.pcboMuxItems.Add("Unused")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_A")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_B")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_C")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_D")
        muxc_ActualValueC1.pcboMuxItems.Add("Waterflow_CH1")
        muxc_ActualValueC1.pcboMuxItems.Add("Waterflow_CH2")
        muxc_ActualValueC1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        muxc_ActualValueC1.pbExpandControlButtonVisible = True
        muxc_ActualValueC1.pbchk_ExpandControl = False
        muxc_ActualValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC1.psControlName = "Actualvalue Contr.1"

        ' Mirror of controller 1's set value list, offering controller 1's parts so controller 2
        ' can take its set value from controller 1.
        muxc_SetValueC2.pcboMuxItems.Clear()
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

        ' Adder input 1 lists controller 1's parts (indices 5 to 7) before controller 2's (8 to
        ' 10).
        muxc_Adder1Summand1.pcboMuxItems.Clear()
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

        ' Adder input 2 lists controller 2's parts first (indices 5 to 7), then controller 1's (8
        ' to 10). The same source name therefore sits at different indices in the two adder lists.
        ' For example, Ctrl_1_PI_Part is index 7 here in input 1 but index 10 in input 2.
        muxc_Adder1Summand2.pcboMuxItems.Clear()
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_Adder1Summand2.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Reveived(20b)")
        muxc_Adder1Summand2.pcboMuxItems.Add("Unused")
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

        ' The PWM input list differs from the adder lists only at index 4, which is "Ud
        ' Correction" instead of "Unused", and by an extra "AdderSumOut" at index 11.
        muxc_PWMSetValue_0.pcboMuxItems.Clear()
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

        ' Frequency and output limits are preset before the back colors are reset, so these
        ' presets count as unchanged field content rather than user edits.
        pwmc_PWM1.pbchk_ExpandControl = False
        pwmc_PWM1.pdOutputFrequency = 2.0
        pwmc_PWM1.pdUoMaxValue = 10.0
        pwmc_PWM1.pdUoMinValue = -10.0
        pwmc_PWM1.psControlName = "PWM Control"
        pwmc_PWM1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same entries and order as the PWM input list, except index 4 is "Unused".
        muxc_WaterValve.pcboMuxItems.Clear()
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

        ' Looks up "WaterMeasurementControl01" and "WaterMeasurementControl02" by name on the
        ' water flow tab, using the "00" format to zero pad the number. If a control with that
        ' name is missing, the string indexer yields Nothing and the member access throws. If the
        ' control has another type, DirectCast throws.
        For i As Integer = 1 To 2
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = True
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbExpandControlPossible = True
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbchk_ExpandControl = False
        Next i


        ' The two USI high speed channel lists hide the inverted output check box. They share
        ' indices 0 to 10 (Disabled and the ADC inputs) and diverge after that. For example, index
        ' 11 is Controller_1_Difference in this upper list but Ud_Corr_Out in the lower one.
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Clear()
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
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("PWM_Mux_Out")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("Ud_Corr_SetValue")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pcboMuxItems.Add("HSPort_Reveived(14b Up)")
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannelUpper14Bits.psControlName = "USI Highword Ch."

        ' Here Ud_Corr_SetValue sits at index 13 and Addermux_2_OUT at 14, while the upper list
        ' has Ud_Corr_SetValue at 14.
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
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Ud_Corr_Out")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Ud_Corr_SetValue")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("Addermux_2_OUT")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pcboMuxItems.Add("HSPort_Reveived(13b Low)")
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannelLower14Bits.psControlName = "USI Lowword Ch."

        ' The Ud correction actual value can come from the ADC inputs, the two FSP set values or
        ' the adder sum. Unlike the other actual value lists, it offers no controller parts.
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Clear()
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

        ' Same entries and order as the water valve input list.
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Clear()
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

        ' Both PI controllers start collapsed and expandable, with the static value comparator
        ' switched off and the expert mode check box hidden.
        picc_PIController1.pbchk_ExpandControl = False
        picc_PIController1.pbExpandControlPossible = True
        picc_PIController1.psControlName = "PI Controller 1"
        picc_PIController1.pbStaticValueOutComparatorEnable = False
        picc_PIController1.pbchk_ExpertMode_Visible = False

        picc_PIController2.pbchk_ExpandControl = False
        picc_PIController2.pbExpandControlPossible = True
        picc_PIController2.psControlName = "PI Controller 2"
        picc_PIController2.pbStaticValueOutComparatorEnable = False
        picc_PIController2.pbchk_ExpertMode_Visible = False

        ' A two entry selector: index 0 is "Tripline Status" and index 1 is "Reset".
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Clear()
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_ICM_D63_OptSigSel.pbExpandControlButtonVisible = True
        muxc_ICM_D63_OptSigSel.pbchk_ExpandControl = False
        muxc_ICM_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_ICM_D63_OptSigSel.psControlName = "ICM_LastOptOut"
        muxc_ICM_D63_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
        ' The text is stored on the control through psToolTip and is also registered with the
        ' form's ToolTip, so it shows when hovering over the multiplexer control itself.
        ToolTip_ICMIII.SetToolTip(muxc_ICM_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")

        ' Same two entry selector as above, for the optical extension output.
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Clear()
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_OptExtD14_OptSigSel.pbExpandControlButtonVisible = True
        muxc_OptExtD14_OptSigSel.pbchk_ExpandControl = False
        muxc_OptExtD14_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_OptExtD14_OptSigSel.psControlName = "OptExtension_LastOptOut"


        muxc_OptExtD14_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset"
        ToolTip_ICMIII.SetToolTip(muxc_OptExtD14_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset")

        ' Setting True and then False guarantees at least one real change of Checked, whatever its
        ' starting value, so the CheckedChanged handler runs and leaves the tab with live view
        ' disabled, the coral color and the "Live View Disabled" text.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
    End Sub

    ''' <summary>
    ''' The sender is cast to CheckBox, so this handler only suits check boxes. The color and text
    ''' show the state, and the same flag is then pushed to every listed live capable control.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim lchk As CheckBox = CType(sender, CheckBox)
        If lchk.Checked Then
            lchk.BackColor = ProjectWideConstants.cColorLightGreen
            lchk.Text = "Live View Enabled"
        Else
            lchk.BackColor = ProjectWideConstants.cColorLightCoral
            lchk.Text = "Live View Disabled"
        End If

        ' Only the controls listed here follow this check box. Controls not listed keep whatever
        ' live view setting they already have.
        muxc_SetValueC1.pbLiveViewEnabled = lchk.Checked
        muxc_ActualValueC1.pbLiveViewEnabled = lchk.Checked
        muxc_SetValueC2.pbLiveViewEnabled = lchk.Checked
        muxc_ActualValueC2.pbLiveViewEnabled = lchk.Checked
        dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = lchk.Checked
        dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = lchk.Checked
        picc_PIController1.pbLiveViewEnabled = lchk.Checked
        picc_PIController2.pbLiveViewEnabled = lchk.Checked
        muxc_Adder1Summand1.pbLiveViewEnabled = lchk.Checked
        muxc_Adder1Summand2.pbLiveViewEnabled = lchk.Checked
        mmc_Adder1.pbLiveViewEnabled = lchk.Checked
        muxc_PWMSetValue_0.pbLiveViewEnabled = lchk.Checked

        muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = lchk.Checked
        muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = lchk.Checked

    End Sub

    ''' <summary>
    ''' The Leave handler runs first with Nothing as the event argument, which it never reads. The
    ''' text is therefore checked and formatted before it is converted and queued, so the value sent
    ''' matches what the box shows. The 11 and -11 passed to the hex conversion are the same bounds
    ''' the Leave handler checks against.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        ' "WR" plus the USI and module numbers from strctModulePosition address the target. The
        ' parameter name passed here is FSP030_SetValue_A, written without the underscore that the
        ' multiplexer entry FSP_030_SetValue_A has after FSP.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence as set value A, using box B and parameter FSP031_SetValue_B.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Handles both set value boxes. The parameter name is the box name without its first four
    ''' characters. For example, "tbo_SetValueA" has 13 characters, so the rightmost 9 give
    ''' "SetValueA", which appears in the message text and is passed as the name argument.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim ltbo As TextBox = CType(sender, TextBox)
        Dim lsParameterName As String = mod_Functions_StringRight(ltbo.Name, ltbo.Name.Length - 4)

        ' Before the form has completely loaded, the text is left untouched, so setting values
        ' during loading does not trigger the check. The returned string, checked against 11 and
        ' -11 with unit "V" and format "0.00", replaces the box content.
        If bFormCompletelyLoaded Then
            ltbo.Text = mod_Strings_CheckAndFormatValue(ltbo.Text, 11, -11, "The """ & lsParameterName & """ must not", "V", "0.00", lsParameterName, False)
        End If
    End Sub

    ''' <summary>
    ''' Sends the whole controller tab configuration in one call through
    ''' SendControllerConfigTabParameters, not just one value.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteConfigurationIntoRAM.Click
        SendControllerConfigTabParameters()
    End Sub

End Class
End Namespace
