' Sets up the controller signal chain on this form: it fills the multiplexer drop-downs and panel
' options, switches live view on and off, and sends the two manual set values to the module.
' ControllerConfiguration_InitControls clears each list before filling it, so calling it again
' does not duplicate entries. It finishes by toggling chk_ControllerLiveView, which runs the
' CheckedChanged handler and pushes the disabled live-view state to the chain's controls. Each
' write button first runs tbo_SetValueX_Leave on its text box so the text is checked and
' reformatted. It then converts that text to a hex string and queues a "WR" command addressed by
' strctModulePosition.
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Classes
Imports ACU_Controls.mod_ACU_Controls_Constants
Imports Power_Config_Advanced.mod_General

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    'USI_7_1 Rev:A16
    Private Sub ControllerConfiguration_InitControls()

        'MuxSetvalueController1
        With muxc_SetValueC1
            ' Clearing first keeps repeated initialisation from appending a second copy of the
            ' list. Each entry's position in the list is fixed by the order of these Add calls, so
            ' inserting or moving a line shifts the index of every entry after it.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            ' The expand button is shown but the panel starts collapsed; the inverted-output check
            ' box stays visible for this mux.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            ' psControlName is the caption shown on the panel, not the designer name
            ' muxc_SetValueC1.
            .psControlName = "Setvalue Contr.1"
        End With


        'MuxActualvalueController1
        With muxc_ActualValueC1
            ' The actual-value mux adds temperature and waterflow channels that the set-value mux
            ' does not offer, so the two lists differ in length and order after the fourth entry.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            ' The "Unused" entry keeps the later entries at their positions, so the ADT7410
            ' channels start at index 5.
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("ADT7410_CH_A")
            .pcboMuxItems.Add("ADT7410_CH_B")
            .pcboMuxItems.Add("ADT7410_CH_C")
            .pcboMuxItems.Add("ADT7410_CH_D")
            .pcboMuxItems.Add("Waterflow_CH1")
            .pcboMuxItems.Add("Waterflow_CH2")
            ' Controller 1 can take controller 2's PI output as its actual value, and controller 2
            ' takes controller 1's output the same way, so the two controllers can be chained.
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Contr.1"
        End With

        'MuxSetvalueController2
        With muxc_SetValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Contr.2"
        End With


        'MuxActualvalueController2
        With muxc_ActualValueC2
            ' Same entries and order as the controller 1 actual-value list, with Ctrl_1_PI_Part at
            ' index 11 in place of Ctrl_2_PI_Part.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("ADT7410_CH_A")
            .pcboMuxItems.Add("ADT7410_CH_B")
            .pcboMuxItems.Add("ADT7410_CH_C")
            .pcboMuxItems.Add("ADT7410_CH_D")
            .pcboMuxItems.Add("Waterflow_CH1")
            .pcboMuxItems.Add("Waterflow_CH2")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Contr.2"
        End With


        'muxc_Adder1Summand1
        With muxc_Adder1Summand1
            ' Adder input 1 lists the controller parts as Ctrl_1 first and then Ctrl_2, so
            ' Ctrl_1_P_Part sits at index 5 here.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")

            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            ' Indices 5 to 10 hold the six controller parts; the HSPort entries follow at 11 and
            ' 12.
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")

            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 1"
        End With

        'muxc_Adder1Summand2
        With muxc_Adder1Summand2
            ' Same labels as adder input 1, but the controller parts are listed Ctrl_2 first, so
            ' Ctrl_2_P_Part is at index 5 here while Ctrl_1_P_Part is at index 8.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            ' Because of this order, a given label does not have the same index in the two adder
            ' inputs.
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")

            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 2"

        End With


        'muxc_PWMSetValue_
        With muxc_PWMSetValue_0
            ' The PWM input has the widest source list: both controllers' parts, the adder sum and
            ' the Ud correction output.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            ' Index 4 holds "Ud Correction" here, where most other muxes have "Unused" at that
            ' position.
            .pcboMuxItems.Add("Ud Correction")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            ' AdderSumOut sits at index 11, just before the two HSPort entries.
            .pcboMuxItems.Add("AdderSumOut")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "PWM In"
        End With
        ' Sets the PWM panel's starting values of 2 for the output frequency and 10 and -10 for
        ' the Uo limits.
        With pwmc_PWM1
            .pbchk_ExpandControl = False
            .pdOutputFrequency = 2
            .pdUoMaxValue = 10
            .pdUoMinValue = -10
            .psControlName = "PWM Control"
            ' Called last, after the defaults are assigned, so the field colours reflect the
            ' values just set.
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        'muxc_WaterValve
        With muxc_WaterValve
            ' Same list as the PWM input except that index 4 is "Unused" instead of "Ud
            ' Correction".
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("AdderSumOut")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Watervalve In"
        End With

        ' Only the caption and collapsed state are set for the valve panel; it has no item list
        ' here.
        With wvc_WaterValveControl
            .psControlName = "Water Valve Control"
            .pbchk_ExpandControl = False

        End With

        ' Builds the names "WaterMeasurementControl01" and "02" with ToString("00"). The string
        ' indexer of Controls searches only direct children of TabWaterFlowConfiguration. A
        ' missing or renamed control yields Nothing, and setting the property then throws
        ' NullReferenceException.
        For i As Integer = 1 To 2
            ' The same lookup and cast runs once for each of the three properties set below.
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = True
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbExpandControlPossible = True
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbchk_ExpandControl = False
        Next

        ' The two USI high-speed channel muxes take raw and filtered ADC signals and internal
        ' chain outputs rather than the FSP set values.
        With MuxControlUSIHighSpeedTransferChannelUpper14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            ' The ADC entries alternate Direct and Filter for ADCs 1 to 5, occupying indices 1 to
            ' 10.
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("PWM_Mux_Out")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            ' The inverted-output check box is hidden on both USI channel muxes, unlike the
            ' controller-chain muxes.
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Highword Ch."
        End With

        ' The lower-word list differs from the upper one from index 11 on, and it ends with the
        ' 13-bit low HSPort entry instead of the 14-bit upper one.
        With MuxControlUSIHighSpeedTransferChannelLower14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            .pcboMuxItems.Add("Ud_Corr_Out")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            .pcboMuxItems.Add("Addermux_2_OUT")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Lowword Ch."
        End With
        'muxc_UdCorrection_0_ActualValue

        With muxc_UdCorrection_0_ActualValue
            ' The Ud measured-value mux combines the ten ADC entries with the two FSP set values
            ' and the adder sum, and has no HSPort entries.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            ' The FSP set values come after the ADC block here, at indices 11 and 12, not at 1 and
            ' 2 as in the controller muxes.
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("AdderSumOut")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "UD Value"
        End With
        'muxc_UdCorrection_0_CtrlValue
        With muxc_UdCorrection_0_CtrlValue
            ' Same list as the water-valve input, so the Ud set value can come from either
            ' controller, the adder or the FSP values.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")

            .pcboMuxItems.Add("AdderSumOut")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "UD Setvalue"
        End With


        'PIController_1
        With picc_PIController1
            ' The panel starts collapsed but can still be expanded by the user.
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 1"

            ' The static-value comparator and the expert-mode check box are turned off for both PI
            ' controllers.
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False

        End With

        'PIController_2
        With picc_PIController2
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 2"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        ' This list has no "Disabled" entry; index 0 is "Tripline Status" and index 1 is "Reset".
        With muxc_ICM_D63_OptSigSel
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Tripline Status")
            .pcboMuxItems.Add("Reset")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ICM_LastOptOut"
            ' psToolTip is set on the control itself, and the same text is also registered with
            ' the form's ToolTip_ICMIII component.
            .psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
            ' Without this call the form-level tooltip would not appear when hovering the mux.
            Me.ToolTip_ICMIII.SetToolTip(Me.muxc_ICM_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")
        End With

        With muxc_OptExtD14_OptSigSel
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Tripline Status")
            .pcboMuxItems.Add("Reset")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "OptExtension_LastOptOut"
            .psToolTip = "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset"
            Me.ToolTip_ICMIII.SetToolTip(Me.muxc_OptExtD14_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset")
        End With

        ' Setting True then False makes CheckedChanged fire even if the box was already unchecked,
        ' so the handler always runs once. It leaves the box coral, labelled "Live View Disabled",
        ' with live view off on the chain's controls.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

    End Sub

    ''' <summary>
    ''' Mirrors the check box state onto 14 controls of the controller chain and recolours the box
    ''' so its state is visible.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged

        ' The cast relies on this handler being wired only to check boxes; sender is
        ' chk_ControllerLiveView.
        Dim LiveViewCheck As CheckBox = CType(sender, CheckBox)


        'Update colors dependent on state
        If LiveViewCheck.Checked = True Then
            ' Green with "Enabled" when checked; coral with "Disabled" otherwise.
            LiveViewCheck.BackColor = cColorLightGreen
            LiveViewCheck.Text = "Live View Enabled"
        Else
            LiveViewCheck.BackColor = cColorLightCoral
            LiveViewCheck.Text = "Live View Disabled"
        End If

        ' The water-valve mux, the PWM panel and the USI channel muxes are not in this list, so
        ' their live view is not changed by this box.
        muxc_SetValueC1.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_ActualValueC1.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_SetValueC2.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_ActualValueC2.pbLiveViewEnabled = LiveViewCheck.Checked
        dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = LiveViewCheck.Checked
        dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = LiveViewCheck.Checked
        picc_PIController1.pbLiveViewEnabled = LiveViewCheck.Checked
        picc_PIController2.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_Adder1Summand1.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_Adder1Summand2.pbLiveViewEnabled = LiveViewCheck.Checked
        mmc_Adder1.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_PWMSetValue_0.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = LiveViewCheck.Checked
        muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = LiveViewCheck.Checked


    End Sub


    ''' <summary>
    ''' Sends the text of tbo_SetValueA to the module as FSP030_SetValue_A.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click

        ' Runs the leave handler first so the text is range-checked and reformatted before it is
        ' read. Passing Nothing for e is fine because the handler never reads it.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' The text is parsed to a double and converted to a hex string with the 11 and -11 bounds
        ' also used by the text-box check. The command is then queued with "WR" and the USI and
        ' module numbers from strctModulePosition.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP030_SetValue_A", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), _
                                                                        6, _
                                                                        11, -11, 32, 5.122274161577754E-09 _
                                                                        ) _
                                          )


    End Sub

    ''' <summary>
    ''' Same sequence as the A button, for tbo_SetValueB and FSP031_SetValue_B.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click

        ' Validates and reformats tbo_SetValueB before its text is converted below.
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        ' Uses the same conversion arguments as the A write, so both set values share one range
        ' and encoding.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP031_SetValue_B", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), _
                                                                        6, _
                                                                        11, -11, 32, 5.122274161577754E-09 _
                                                                        ) _
                                          )

    End Sub

    ''' <summary>
    ''' Handles leaving either set-value box and is also called directly by the write buttons before
    ''' they send.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave

        ' Works for either box because it reads the name and text from sender rather than a fixed
        ' control.
        Dim tboWorkingTextBox As TextBox = CType(sender, TextBox)
        ' Keeps the name minus its four-character prefix. For example, "tbo_SetValueA" has 13
        ' characters, so the last 9 are kept, giving "SetValueA", which is used in the message
        ' text.
        Dim ControlTextToDisplay As String = mod_Functions_StringRight(tboWorkingTextBox.Name, _
                                                                       tboWorkingTextBox.Name.Length - 4)

        ' Skipped until bFormCompletelyLoaded is True, so values set while the form loads are not
        ' checked. A write made before then sends the text unformatted.
        If bFormCompletelyLoaded = True Then
            ' Checks the value against 11 and -11 with unit "V" and format "0.00", and the
            ' returned string replaces the box text.
            tboWorkingTextBox.Text = mod_Strings_CheckAndFormatValue(tboWorkingTextBox.Text, 11, -11, "The """ & ControlTextToDisplay & """ must not", "V", "0.00", ControlTextToDisplay, False)
        End If

    End Sub

    ''' <summary>
    ''' Sends this tab's whole configuration to the module.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoRAM.Click

        ' No check runs here before SendControllerConfigTabParameters is called.
        SendControllerConfigTabParameters()

    End Sub


End Class
End Namespace
