' Sets up the Controller tab of the form. Each multiplexer control gets a fresh list of source
' names, a display name and a collapsed start, and for each one the code sets whether its
' inverted-output box is visible. The PWM, comparator, PI controller and water measurement
' controls get fixed starting properties. Many list entries repeat display names given to other
' blocks here, so the lists form a chain: ADC selection feeds the actual and set values, then
' three PI controllers, two adders and two Ud corrections, ending at the two PWM inputs. The
' method reads the designer-created control fields, so it must run after they exist, and it ends
' by toggling the live view check box.
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form


#Region "Method: ControllerConfiguration_InitControls()"
    ''' <summary>
    ''' Contains the initialization calls of the controls in Controller tab.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ControllerConfiguration_InitControls()


        ' Controller 1's ADC selector lists "Disabled", then the four channels of each of two
        ' external SPI ADCs, then two on-board comparator ADCs in direct and scaled form. The same
        ' thirteen entries, in the same order, are repeated for controllers 2 and 3 below.
        With muxc_ADCSelectActualValueC1
            ' Clearing first means a second call rebuilds the list instead of adding a second copy
            ' of every entry after the existing ones.
            .pcboMuxItems.Clear()
            ' "Disabled" is added first in this and most other lists, so it sits at position 0;
            ' the two optical output selectors further down are the only lists without it.
            .pcboMuxItems.Add("Disabled")

            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")

            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

            ' The expand button is shown but the control starts collapsed, and every multiplexer
            ' in this method gets this same pair of settings.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            ' The inverted-output check box stays hidden for the ADC selectors. Only the actual
            ' and set value lists of controllers 1 and 2 and the summands of adder 1 show it.
            .pbInvertedOutputCheckBoxVisible = False
            ' This display name reappears as an entry in muxc_ActualValueC1's list, which makes
            ' the selector's output one of that block's sources.
            .psControlName = "ADC Select Contr.1"
        End With

        With muxc_ActualValueC1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            ' Position 1 names the ADC selector configured just above, so the actual value can
            ' come from the chosen ADC channel; SetValue_B and the high-speed port words are the
            ' other choices.
            .pcboMuxItems.Add("ADC Select Contr.1")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)")

            ' Low and upper bit-field variants of each slave word are offered alongside the full
            ' 20-bit word.
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual value Contr.1"

        End With

        ' Controller 1's set value can come from the set values or the high-speed port words.
        ' Unlike controllers 2 and 3, it has no other controller's output among its sources.
        With muxc_SetValueC1
            .pcboMuxItems.Clear()


            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

            .pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set value Contr.1"
        End With

        With muxc_ADCSelectActualValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")

            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")

            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC Select Contr.2"
        End With

        With muxc_ActualValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC Select Contr.2")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)")

            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual value Contr.2"

        End With

        With muxc_SetValueC2
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            ' Controller 2's set value may take controller 1's PI output, so the two controllers
            ' can run in cascade; controller 3's list does the same with controller 2's output.
            .pcboMuxItems.Add("Controller 1 Out PI Part")

            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set value Contr.2"
        End With

        With muxc_ADCSelectActualValueC3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")

            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")

            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC Select Contr.3"
        End With

        With muxc_ActualValueC3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC Select Contr.3")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)")

            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            ' For controller 3 the inverted-output box is hidden on both the actual and set value
            ' blocks, unlike controllers 1 and 2.
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Actual value Contr.3"
        End With

        With muxc_SetValueC3
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("Controller 2 Out PI Part")

            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Set value Contr.3"
        End With

        ' Both adders offer the same seven sources for each summand, including the outputs of all
        ' three PI controllers.
        With muxc_Adder1Summand1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("Controller 1 Out PI Part")
            .pcboMuxItems.Add("Controller 2 Out PI Part")
            .pcboMuxItems.Add("Controller 3 Out PI Part")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 summand 1"
        End With

        With muxc_Adder1Summand2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("Controller 1 Out PI Part")
            .pcboMuxItems.Add("Controller 2 Out PI Part")
            .pcboMuxItems.Add("Controller 3 Out PI Part")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 summand 2"
        End With

        With muxc_Adder2Summand1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("Controller 1 Out PI Part")
            .pcboMuxItems.Add("Controller 2 Out PI Part")
            .pcboMuxItems.Add("Controller 3 Out PI Part")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            ' Adder 2 hides the inverted-output box on its summands, while adder 1 shows it.
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Adder 2 summand 1"
        End With

        With muxc_Adder2Summand2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("Controller 1 Out PI Part")
            .pcboMuxItems.Add("Controller 2 Out PI Part")
            .pcboMuxItems.Add("Controller 3 Out PI Part")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Adder 2 summand 2"
        End With

        ' The control value of each Ud correction can take either adder's sum, which places the
        ' corrections after the adders in the chain.
        With muxc_UdCorrection_90_CtrlValue
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("Adder 1 Sum Out")
            .pcboMuxItems.Add("Adder 2 Sum Out")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "UD Corr. 90° ctrl. value"
        End With

        ' The actual value of each Ud correction offers only the eight external SPI ADC channels;
        ' the on-board comparator entries used by the controller ADC selectors are left out.
        With muxc_UdCorrection_90_ActualValue
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "UD corr. 90° act. value"
        End With

        With muxc_UdCorrection_0_CtrlValue
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")

            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

            .pcboMuxItems.Add("Adder 1 Sum Out")
            .pcboMuxItems.Add("Adder 2 Sum Out")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "UD Corr. 0° ctrl. value"
        End With

        With muxc_UdCorrection_0_ActualValue
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "UD corr. 0° act. value"
        End With

        ' Both PWM inputs share one eleven-entry list covering every stage above: the set values,
        ' the high-speed port word, both Ud corrections, all three PI controllers and both adders.
        With muxc_PWMSetValue_90
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("Ud Corr. 0° Out")
            .pcboMuxItems.Add("Ud Corr. 90° Out")
            .pcboMuxItems.Add("Controller 1 Out PI Part")
            .pcboMuxItems.Add("Controller 2 Out PI Part")
            .pcboMuxItems.Add("Controller 3 Out PI Part")
            .pcboMuxItems.Add("Adder 1 Sum Out")
            .pcboMuxItems.Add("Adder 2 Sum Out")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "PWM 90° input"
        End With

        With muxc_PWMSetValue_0
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("Ud Corr. 0° Out")
            .pcboMuxItems.Add("Ud Corr. 90° Out")
            .pcboMuxItems.Add("Controller 1 Out PI Part")
            .pcboMuxItems.Add("Controller 2 Out PI Part")
            .pcboMuxItems.Add("Controller 3 Out PI Part")
            .pcboMuxItems.Add("Adder 1 Sum Out")
            .pcboMuxItems.Add("Adder 2 Sum Out")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "PWM 0° input"
        End With

        ' The PWM block has no item list; it gets an output frequency of 2 and an output range
        ' from -10 to 10.
        With pwmc_PWM1
            .pbchk_ExpandControl = False
            .pdOutputFrequency = 2
            .pdUoMaxValue = 10
            .pdUoMinValue = -10
            .psControlName = "PWM"

            ' Called after the values are assigned, so the values just set here are shown with the
            ' unchanged-field background rather than as edits.
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' These two selectors offer only two entries and no "Disabled", so the first item in each
        ' is Tripline Status.
        With muxc_ICM_D63_OptSigSel
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Tripline Status")
            .pcboMuxItems.Add("Reset")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False

            .psControlName = "ICM_LastOptOut"
            ' The tooltip text goes both to the control's own property and, on the next line, to
            ' the form's ToolTip component, so the two strings must be kept in step when the text
            ' changes.
            .psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"

            ToolTip_ICMIII.SetToolTip(muxc_ICM_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")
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

            ToolTip_ICMIII.SetToolTip(muxc_OptExtD14_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset")
        End With

        ' The zero crossing modulation sources are bit ranges of the two USI slave words, some
        ' combined with GND ranges, plus SetValue_A.
        With muxc_ZeroCrossModulation_ActivationValue
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("HSPort_USI_Slve_1[31..12]")
            .pcboMuxItems.Add("HSPort_USI_Slve_1[17...5],GND[6..0]")
            .pcboMuxItems.Add("HSPort_USI_Slve_1[31..18],GND[5..0]")
            .pcboMuxItems.Add("HSPort_USI_Slve_2[31..12]")
            .pcboMuxItems.Add("HSPort_USI_Slve_2[17...5],GND[6..0]")
            .pcboMuxItems.Add("HSPort_USI_Slve_2[31..18],GND[5..0]")
            .pcboMuxItems.Add("SetValue_A")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Zero Crossing Modulation"
        End With

        With cc_ZeroCrossingModulation
            .pbchk_ExpandControl = False
            .psControlName = "Zero Cross Modulation"
            ' The comparator starts deactivated, with its threshold labels and tooltip set before
            ' the expand handling below.
            .pbchk_ComparatorActivated = False
            .psComparatorOffThresholdLabelText = "ZCM On"
            .psComparatorOnThresholdLabelText = "ZCM Off"
            .psToolTip = "Gives the possibility to enable/disable the Zero Crossing Modulation comparator."

            ' Called after the properties above are assigned, so it works with the collapsed flag
            ' and the labels already in place.
            .chk_ExpandControl_DoWork()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' Controls are found by key: i.ToString("00") gives "01" and "02", so the loop reaches
        ' WaterMeasurementControl01 and WaterMeasurementControl02 on the water flow tab page. A
        ' missing key yields Nothing, and the property access then throws NullReferenceException.
        ' A control of another type makes DirectCast throw InvalidCastException.
        For i As Integer = 1 To 2
            ' Each of the three lines repeats the same lookup and cast. Live view and expansion
            ' are enabled, but the control starts collapsed.
            DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbLiveViewEnabled = True
            DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbExpandControlPossible = True
            DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbchk_ExpandControl = False
        Next

        ' The USI1 return channel draws on the five on-board comparator ADCs plus the received
        ' word of USI slave 1. The fifth ADC is offered as direct and filtered, where the others
        ' are direct and scaled.
        With muxc_USIHighSpeedReturnChannel_USI1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_2_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_4_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Filtered")
            .pcboMuxItems.Add("HighSpeedPort_Received_USI_Slave_1[31..12]")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI HighSpeed Return Channel USI1"
        End With

        ' The USI2 return channel instead draws on the eight external SPI ADC channels plus the
        ' received word of USI slave 2.
        With muxc_USIHighSpeedReturnChannel_USI2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("HSPort_USI_Slave_2[31..12]")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI HighSpeed Return Channel USI2"
        End With

        'Init of the PI Controller Controls
        With picc_PIController1
            ' The three PI controllers get identical settings apart from their names: collapsed,
            ' static value output comparator off and expert mode box hidden.
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With picc_PIController2
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 2"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With picc_PIController3
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 3"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With chk_ControllerLiveView
            ' Setting True and then False raises CheckedChanged at least once, whatever the box
            ' held before, and leaves it unchecked. Any handler on that event therefore runs
            ' during initialisation and sees the final cleared state.
            .Checked = True
            .Checked = False
        End With

    End Sub
#End Region

End Class
End Namespace
