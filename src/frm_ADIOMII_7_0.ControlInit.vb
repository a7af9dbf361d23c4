' Prepares the ADIOM configuration form's multiplexer, PI controller and PWM controls, and handles
' the user's changes on the form. InitAllControls fills each mux control's selection list, caption
' and visible options, and finishes by toggling the live view checkbox. The event handlers do four
' jobs: they rebuild the interlock name prefix from the module name, recolour the
' add-configuration checkbox and report it to the main form, switch the high-speed return channel
' source around ADC calibration, and apply IC-Haus port directions. Several handlers read
' strctModulePosition (USI and module number) to address the module. The IC-Haus port handler acts
' only once bFormCompletelyLoaded is set.
#Region "Imports"

Imports ACU_Controls

#End Region

Namespace Power_Config_Advanced

#Region "Interface Implementations"

Partial Friend Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration

#End Region

#Region "Form Member Vars"

#End Region

#Region "Form Functions"

    ''' <summary>
    ''' Each selection list is cleared before it is filled, so calling this method again rebuilds
    ''' the lists instead of adding a second copy of every entry. Mux controls of the same kind get
    ''' matching lists, so an index picks the same source on each of them.
    ''' </summary>
    Private Sub InitAllControls()
        ' Holds a control name with its last character cut off. It serves as the stem for finding
        ' numbered sibling controls by name in the loops below.
        Dim sModuleNameWithoutLastChar As String
        Dim iCounter As Integer

        'enable all controllers in expand mode
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' An entry's position in the list is its index, and piMuxSelectedIndex also selects by
        ' position. Here "Disabled" is index 0 and "Ctrl_1_PI_Part" is index 13. Inserting,
        ' removing or reordering an entry shifts every later index.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlSetValue1.pcboMuxItems.Add("Function Generator")
        MuxControlSetValue1.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlSetValue1.pcboMuxItems.Add("HSPort_receiving")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_1_PI_Part")

        ' The mux starts collapsed with its expand button shown, and offers the inverted-output
        ' checkbox.
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True

        ' This caption is the only setting here that tells this control apart from the other
        ' controller muxes, which share the same list.
        MuxControlSetValue1.psControlName = "Setvalue Contr.1"

        'Contr 1 Actvalue
        MuxControlActualValue1.pcboMuxItems.Clear()
        ' This is the same 14 entries in the same order as the controller 1 setvalue list, so an
        ' index means the same source on both muxes.
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlActualValue1.pcboMuxItems.Add("Function Generator")
        MuxControlActualValue1.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlActualValue1.pcboMuxItems.Add("HSPort_receiving")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True

        MuxControlActualValue1.psControlName = "Actualvalue Contr.1"

        'Contr 2 Setvalue
        MuxControlSetValue2.pcboMuxItems.Clear()
        ' Controller 2 uses the very list that controller 1 uses, with controller 2 parts still
        ' listed before controller 1 parts.
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlSetValue2.pcboMuxItems.Add("Function Generator")
        MuxControlSetValue2.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlSetValue2.pcboMuxItems.Add("HSPort_receiving")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True

        MuxControlSetValue2.psControlName = "Setvalue Contr.2"


        'Contr 2 Actvalue
        MuxControlActualValue2.pcboMuxItems.Clear()
        MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlActualValue2.pcboMuxItems.Add("Function Generator")
        MuxControlActualValue2.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlActualValue2.pcboMuxItems.Add("HSPort_receiving")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True

        MuxControlActualValue2.psControlName = "Actualvalue Contr.2"

        'Contr Adder1 In1
        MuxControlAdder1.pcboMuxItems.Clear()
        ' The adder list is shorter, with 11 entries. "HSPort_receiving" is at index 3 and
        ' "Unused" at index 4. For this input, controller 1 parts take indices 5 to 7 and
        ' controller 2 parts take indices 8 to 10.
        MuxControlAdder1.pcboMuxItems.Add("Disabled")
        MuxControlAdder1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder1.pcboMuxItems.Add("HSPort_receiving")
        MuxControlAdder1.pcboMuxItems.Add("Unused")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_2_PI_Part")

        MuxControlAdder1.pbExpandControlButtonVisible = True
        MuxControlAdder1.pbchk_ExpandControl = False
        MuxControlAdder1.pbInvertedOutputCheckBoxVisible = True

        MuxControlAdder1.psControlName = "Adder 1 In 1"

        'Contr Adder1 In2

        MuxControlAdder2.pcboMuxItems.Clear()
        ' On the second adder input the controller blocks are swapped: controller 2 parts are at 5
        ' to 7 and controller 1 parts at 8 to 10. Index 5 therefore picks Ctrl_1_P_Part on input 1
        ' but Ctrl_2_P_Part on input 2.
        MuxControlAdder2.pcboMuxItems.Add("Disabled")
        MuxControlAdder2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder2.pcboMuxItems.Add("HSPort_receiving")
        MuxControlAdder2.pcboMuxItems.Add("Unused")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlAdder2.pbExpandControlButtonVisible = True
        MuxControlAdder2.pbchk_ExpandControl = False
        MuxControlAdder2.pbInvertedOutputCheckBoxVisible = True

        MuxControlAdder2.psControlName = "Adder 1 In 2"

        'Contr PWM IN
        MuxControlPWM.pcboMuxItems.Clear()
        MuxControlPWM.pcboMuxItems.Add("Disabled")
        MuxControlPWM.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPWM.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPWM.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlPWM.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlPWM.pcboMuxItems.Add("Function Generator")
        MuxControlPWM.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlPWM.pcboMuxItems.Add("HSPort_receiving")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_1_PI_Part")
        ' "AdderSumOut" extends the 14-entry controller list with index 14. Of the muxes set up in
        ' this method, only the PWM input offers it.
        MuxControlPWM.pcboMuxItems.Add("AdderSumOut")

        MuxControlPWM.pbExpandControlButtonVisible = True
        MuxControlPWM.pbchk_ExpandControl = False
        MuxControlPWM.pbInvertedOutputCheckBoxVisible = True

        MuxControlPWM.psControlName = "PWM In"

        'Mux HSPortCtrls
        sModuleNameWithoutLastChar = HighSpeedReturnChannelPreMuxOut1.Name.Substring _
                                     (0, HighSpeedReturnChannelPreMuxOut1.Name.Length - 1)

        ' The stem comes from "HighSpeedReturnChannelPreMuxOut1" without its "1". The loop appends
        ' "1" to "4", so it reaches the four pre-mux controls by name. ToString("0") writes the
        ' counter with no padding. When no child of the tab page has the name, the string indexer
        ' returns Nothing, and the first member access then throws.
        For iCounter = 1 To 4
            ' The control must be a direct child of TabUSI_Highspeed_Configuration. DirectCast
            ' also requires it to be a MuxControl; any other type throws InvalidCastException.
            With DirectCast(TabUSI_Highspeed_Configuration.Controls(sModuleNameWithoutLastChar & iCounter.ToString("0")) _
                            , MuxControl)
                .pcboMuxItems.Clear()
                ' These 14 entries span indices 0 to 13. The first entry reads "Disable" here,
                ' while the controller and DAC lists use "Disabled".
                .pcboMuxItems.Add("Disable")
                .pcboMuxItems.Add("ADC_Ch1 high word")
                .pcboMuxItems.Add("ADC_Ch2 high word")
                .pcboMuxItems.Add("ADC_Ch3 high word")
                .pcboMuxItems.Add("ADC_Ch4 high word")
                .pcboMuxItems.Add("ADC_Ch1 low word")
                .pcboMuxItems.Add("ADC_Ch2 low word")
                .pcboMuxItems.Add("ADC_Ch3 low word")
                .pcboMuxItems.Add("ADC_Ch4 low word")
                .pcboMuxItems.Add("ADC raw data")
                .pcboMuxItems.Add("13Bit_ADC_A")
                .pcboMuxItems.Add("13Bit_ADC_B")
                .pcboMuxItems.Add("13Bit_ADC_C")
                .pcboMuxItems.Add("13Bit_ADC_D")
            End With
        Next iCounter

        'Mux HSPortCtrls

        sModuleNameWithoutLastChar = HighspeedOutputMuxControl1.Name.Substring _
                                     (0, HighspeedOutputMuxControl1.Name.Length - 1)

        ' This loop uses the same name-stem lookup to reach six output mux controls numbered 1 to
        ' 6. Each one gets the same 16 entries, indices 0 to 15.
        For iCounter = 1 To 6
            With DirectCast(TabUSI_Highspeed_Configuration.Controls(sModuleNameWithoutLastChar & iCounter.ToString("0")) _
                            , MuxControl)
                .pcboMuxItems.Clear()
                .pcboMuxItems.Add("Disable")
                .pcboMuxItems.Add("ADC Multiplexer A through")
                .pcboMuxItems.Add("ADC Multiplexer B through")
                .pcboMuxItems.Add("ADC Multiplexer C through")
                .pcboMuxItems.Add("ADC Multiplexer D through")
                .pcboMuxItems.Add("Contr.1_Setvalue_Mux_Out")
                .pcboMuxItems.Add("Contr.1_Actualvalue_Mux_Out")
                .pcboMuxItems.Add("Contr.1_SetValue_Deviation")
                .pcboMuxItems.Add("Controller_1_PI-Part")
                .pcboMuxItems.Add("Contr.1_Adder_1_Sum_Out")
                .pcboMuxItems.Add("Contr.2_Setvalue_Mux_Out")
                .pcboMuxItems.Add("Contr.2_Actualvalue_Mux_Out")
                .pcboMuxItems.Add("Controller 2 PI-Part")
                .pcboMuxItems.Add("HS_Port_1_Recv_Data")
                .pcboMuxItems.Add("HS_Port_2_Recv_Data")
                .pcboMuxItems.Add("HS_Port_3_Recv_Data")
            End With
        Next iCounter

        'Mux DAC1
        MuxControlDAC1.pcboMuxItems.Clear()
        ' All four DAC lists share indices 0 to 2. Indices 3 and 4 differ per DAC: setvalue muxes
        ' on DAC1, actual value muxes on DAC2, multiplied deviations on DAC3, and adder output and
        ' PWM mux on DAC4.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_Setvalue_Mux")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_2_Setvalue_Mux")
        MuxControlDAC1.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC1.pcboMuxItems.Add("18Bit_ADC_Muxed_CH1")
        MuxControlDAC1.pcboMuxItems.Add("18Bit_ADC_Muxed_CH3")
        MuxControlDAC1.pcboMuxItems.Add("13Bit_ADC_CH1")
        MuxControlDAC1.pcboMuxItems.Add("13Bit_ADC_CH2")
        MuxControlDAC1.pcboMuxItems.Add("Function Generator")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC1.pcboMuxItems.Add("HSPort_1_receiving")
        MuxControlDAC1.pcboMuxItems.Add("HSPort_2_receiving")

        'Mux DAC2
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_Actvalue_Mux")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_2_Actvalue_Mux")
        MuxControlDAC2.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC2.pcboMuxItems.Add("18Bit_ADC_Muxed_CH1")
        MuxControlDAC2.pcboMuxItems.Add("18Bit_ADC_Muxed_CH3")
        MuxControlDAC2.pcboMuxItems.Add("13Bit_ADC_CH1")
        MuxControlDAC2.pcboMuxItems.Add("13Bit_ADC_CH2")
        MuxControlDAC2.pcboMuxItems.Add("Function Generator")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC2.pcboMuxItems.Add("HSPort_1_receiving")
        MuxControlDAC2.pcboMuxItems.Add("HSPort_2_receiving")

        'Mux DAC3
        MuxControlDAC3.pcboMuxItems.Clear()
        ' DAC3 has 17 entries because it lists "HSPort_receiving" at index 10 besides two numbered
        ' ports. As a result "Function Generator" sits at index 11 here, but at index 10 on the
        ' other three DACs.
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC3.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_Multiplied_deviation")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_Multiplied_deviation")
        MuxControlDAC3.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC3.pcboMuxItems.Add("18Bit_ADC_Muxed_CH2")
        MuxControlDAC3.pcboMuxItems.Add("18Bit_ADC_Muxed_CH4")
        MuxControlDAC3.pcboMuxItems.Add("13Bit_ADC_CH3")
        MuxControlDAC3.pcboMuxItems.Add("13Bit_ADC_CH4")
        MuxControlDAC3.pcboMuxItems.Add("HSPort_receiving")
        MuxControlDAC3.pcboMuxItems.Add("Function Generator")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlDAC3.pcboMuxItems.Add("HSPort_1_receiving")
        MuxControlDAC3.pcboMuxItems.Add("HSPort_3_receiving")

        'Mux DAC4
        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC4.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_2_Adder_Out")
        MuxControlDAC4.pcboMuxItems.Add("PWM_Mux")
        MuxControlDAC4.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC4.pcboMuxItems.Add("18Bit_ADC_Muxed_CH2")
        MuxControlDAC4.pcboMuxItems.Add("18Bit_ADC_Muxed_CH4")
        MuxControlDAC4.pcboMuxItems.Add("13Bit_ADC_CH3")
        MuxControlDAC4.pcboMuxItems.Add("13Bit_ADC_CH4")
        MuxControlDAC4.pcboMuxItems.Add("Function Generator")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlDAC4.pcboMuxItems.Add("HSPort_2_receiving")
        MuxControlDAC4.pcboMuxItems.Add("HSPort_3_receiving")

        'Set Defaults

        MuxControlDAC1.piMuxSelectedIndex = 0
        MuxControlDAC2.piMuxSelectedIndex = 0
        MuxControlDAC3.piMuxSelectedIndex = 0
        MuxControlDAC4.piMuxSelectedIndex = 0

        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True

        ' The DAC muxes hide the expand button, unlike the controller, adder and PWM muxes above,
        ' and get no collapsed state here.
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbExpandControlButtonVisible = False

        'enable all PI-Controllers in expand mode
        PiControllerControl1.pbchk_ExpandControl = False
        ' Both PI controllers start collapsed, but the user may expand them.
        PiControllerControl1.pbExpandControlPossible = True

        PiControllerControl1.psControlName = "PI Controller 1"

        ' The static value comparator is off and the expert mode checkbox is hidden, for both
        ' controllers alike.
        PiControllerControl1.pbStaticValueOutComparatorEnable = False
        PiControllerControl1.pbchk_ExpertMode_Visible = False

        PiControllerControl2.pbchk_ExpandControl = False
        PiControllerControl2.pbExpandControlPossible = True
        PiControllerControl2.psControlName = "PI Controller 2"

        PiControllerControl2.pbStaticValueOutComparatorEnable = False
        PiControllerControl2.pbchk_ExpertMode_Visible = False

        'enable PWM-Controller in expand mode
        PwmControl1.pbchk_ExpandControl = False
        ' The PWM control only gets its collapsed state and caption here.
        PwmControl1.psControlName = "PWM Control"

        'enable In Live control
        chk_ControllerLiveView.Checked = True

        ' A CheckBox raises CheckedChanged only when the value actually changes. Setting True and
        ' then False therefore runs its handler at least once, whatever the designer state was,
        ' and leaves live view off. If it was False, both assignments raise the event; if it was
        ' True, only this one does.
        chk_ControllerLiveView.Checked = False

    End Sub

#End Region

#Region "Form Event Handlers"
    ''' ********************************************************************************************
    ''' Description: These event is called, whenever the text of 
    '''              the Module name textbox is changed
    ''' 
    ''' Parameters: /
    '''
    ''' Returns: /
    '''
    ''' Created: 09.11.09
    ''' Changed: 09.11.09
    ''' 
    ''' ********************************************************************************************
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles tbo_ModuleName.TextChanged

        ' The prefix is the module name, a space, then the USI and module numbers in hex with no
        ' padding and no separator. For example, "ADIOM" with USI 1 and module 10 gives "ADIOM
        ' 1A". strctModulePosition must already hold the module's position when the text changes.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & _
                                                     strctModulePosition.iModuleNr.ToString("X0")

    End Sub

    ''' ********************************************************************************************
    '''  Description:      event handler, user changes the add configuration checkbox
    '''
    ''' Created: 04.01.07
    ''' Changed: 05.01.07
    ''' 
    ''' ********************************************************************************************
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, _
                                                                ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' A checked box shows light green with the "Add" caption; an unchecked one shows light
        ' yellow with the "Do not add" caption.
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADIOM configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADIOM configuration to parameters"
        End If

        ' Passes the module's USI and module number with the new state, so the main form can
        ' recolour its direct-access tool strip item for this module. This runs on every change,
        ' including changes made from code.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, _
                                                                            strctModulePosition.iModuleNr, _
                                                                            chk_AddConfigurationToParameters.Checked)
    End Sub

    Private Sub evt_UserControl_ADCCalibration_24Bits_evt_StartOrEndOfCalibrationDetected(ByVal sender As System.Object, _
                                                                                          ByVal e As Power_Config_Advanced.MyGenericEventArgs) _
                                                                                          Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, _
                                                                                                  UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        ' Both calibration events share this handler. When the argument is True, a fixed value is
        ' queued with "WR" for the return channel source selection parameter, addressed by this
        ' module's USI and module number.
        If e.bBooleanArg Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                              "FSP113_HighSpeed_ReturnChannel_SourceSelectionMux", "0000210099")
        Else
            ' When the argument is False, the return channel configuration is written again
            ' through WriteUSIHighSpeedReturnChannelConfiguration, which replaces the fixed value
            ' queued in the True branch.
            WriteUSIHighSpeedReturnChannelConfiguration()
        End If
    End Sub

    Private Sub chk_ICJXIOModeNibblex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ICJXIOModeNibble0.CheckedChanged, chk_ICJXIOModeNibble1.CheckedChanged, chk_ICJXIOModeNibble2.CheckedChanged, chk_ICJXIOModeNibble3.CheckedChanged
        ' Four checkboxes share this handler, and the sender tells which one changed.
        Dim oActiveCheckbox As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)

        ' Before the form has fully loaded, changes are ignored: the caption, colour and bit
        ' control stay as they are, and no IC-Haus configuration is sent.
        If bFormCompletelyLoaded Then
            ' The last character of the checkbox name picks the matching bit control. For example,
            ' "chk_ICJXIOModeNibble2" gives "2", which finds "ctr_ICJXIOBitsNibble2" on the
            ' IC-Haus tab. This relies on both names ending in the same single digit.
            With DirectCast(TabIC_HAUS_Configuration.Controls("ctr_ICJXIOBitsNibble" & mod_Functions_StringRight(oActiveCheckbox.Name, 1)), BitControl)
                .pbUserEnable = Not oActiveCheckbox.Checked
            End With

            ' A checked box disables the bit control twice over: through pbUserEnable and through
            ' the standard Enabled property.
            TabIC_HAUS_Configuration.Controls("ctr_ICJXIOBitsNibble" & mod_Functions_StringRight(oActiveCheckbox.Name, 1)).Enabled = Not oActiveCheckbox.Checked

            ' Checked means the port is an input, shown light green with a caption such as "Port 2
            ' = Input". Unchecked means output, shown light coral.
            If oActiveCheckbox.Checked Then
                oActiveCheckbox.BackColor = Color.LightGreen
                oActiveCheckbox.Text = "Port " & mod_Functions_StringRight(oActiveCheckbox.Name, 1) & " = Input"
            Else
                oActiveCheckbox.BackColor = Color.LightCoral

                oActiveCheckbox.Text = "Port " & mod_Functions_StringRight(oActiveCheckbox.Name, 1) & " = Output"

            End If

            ' The configuration is sent only after the bit control and caption are updated, so it
            ' sees the new port direction.
            SetICHausConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' This handler has no bFormCompletelyLoaded check, so every change, including one made while
    ''' loading, calls SetICHausConfiguration.
    ''' </summary>
    Private Sub chb_FlashingLEDs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_FlashingLEDs.CheckedChanged
        SetICHausConfiguration()
    End Sub
#End Region


End Class
End Namespace
