' Prepares the controller-configuration section of the form by giving each multiplexer, PWM,
' comparator, PI-controller and UD-correction control its start-up choices, labels and display
' state. Each multiplexer list is cleared and refilled in a fixed order. Several entries repeat
' the display name that another multiplexer is given here, such as "ADC Select Contr.1" or "Adder
' 1 Sum Out", so the lists describe a signal chain: ADC selectors feed the actual values,
' controller outputs feed later controllers and the adders, adder outputs feed the UD corrections,
' and the PWM inputs can take the output of any stage. The controls must already exist before the
' method runs, because every With block dereferences its field.
Imports ShowMsg.clsMsg

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form

#Region "Controller configuration"
    ''' <summary>
    ''' Sets up every control in one pass and has no return value. Each multiplexer block clears its
    ''' list before adding entries, so calling the method again rebuilds the same lists instead of
    ''' growing them. Almost every control is left collapsed (pbchk_ExpandControl = False).
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        'muxc_ADCSelectActualValueC1
        With Me.muxc_ADCSelectActualValueC1
            ' Without this Clear, a repeated call would append a second full copy of every entry
            ' below the first.
            .pcboMuxItems.Clear()
            ' "Disabled" is the first entry of every list here except the two optical-output
            ' selectors, so the first position means "no source" wherever it is present.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            ' Only on-board comparator ADCs 1 and 3 are offered, and each comes in a direct and a
            ' scaled-and-averaged form.
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

            ' ADC selector blocks show the expand button but hide the inverted-output checkbox.
            ' The actual-value and set-value blocks for controllers 1 and 2 show that checkbox.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            ' This display name is repeated word for word as the second entry of
            ' muxc_ActualValueC1, which is how that list refers to this selector. Renaming one
            ' without the other breaks the visible link.
            .psControlName = "ADC Select Contr.1"
        End With
        'muxc_ActualValueC1
        With Me.muxc_ActualValueC1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            ' This matches the psControlName of muxc_ADCSelectActualValueC1, so the actual value
            ' of controller 1 can come from the ADC chosen there instead of straight from a port.
            .pcboMuxItems.Add("ADC Select Contr.1")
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
            .psControlName = "Actual value Contr.1"
        End With
        'muxc_SetValueC1
        With Me.muxc_SetValueC1
            ' The order here differs from the controller 2 and 3 set-value lists. Here the fifth
            ' entry is "HSPort_Sl1_Rec(13b Low)", while there it is a controller output. A given
            ' position therefore does not name the same source across the three lists.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
            ' This list spells the slave-2 20-bit entry as "HSPort_Sl2_Rec(20b)" and places it
            ' before the 13b/14b entries. The other lists use "HSPort_Sl2_Received(20b)".
            .pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
            ' The halved slave-2 value is offered only in the set-value lists, always as the last
            ' entry.
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set value Contr.1"
        End With
        'muxc_ADCSelectActualValueC2
        With Me.muxc_ADCSelectActualValueC2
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
        'muxc_ActualValueC2
        With Me.muxc_ActualValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            ' The same pairing as for controller 1, pointing to the ADC selector named "ADC Select
            ' Contr.2".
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
        'muxc_SetValueC2
        With Me.muxc_SetValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            ' The set value of controller 2 can take the PI output of controller 1, and controller
            ' 3 can take controller 2 in the same way. This allows a cascade. No set-value list
            ' offers its own controller's output.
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
        'muxc_ADCSelectActualValueC3
        With Me.muxc_ADCSelectActualValueC3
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
        'muxc_ActualValueC3
        With Me.muxc_ActualValueC3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            ' Points to the selector named "ADC Select Contr.3", following the pattern of
            ' controllers 1 and 2.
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
            ' Unlike controllers 1 and 2, controller 3 hides the inverted-output checkbox on both
            ' its actual-value and set-value blocks.
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Actual value Contr.3"
        End With
        'muxc_SetValueC3
        With Me.muxc_SetValueC3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            ' Controller 3 can take controller 2's PI output, the next link in the 1→2→3 chain.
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
        'muxc_Adder1Summand1
        With Me.muxc_Adder1Summand1
            .pcboMuxItems.Clear()
            ' All four adder summand lists are identical: the two set values, the slave-1 20-bit
            ' port word and the PI outputs of all three controllers.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("Controller 1 Out PI Part")
            .pcboMuxItems.Add("Controller 2 Out PI Part")
            .pcboMuxItems.Add("Controller 3 Out PI Part")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            ' Adder 1 shows the inverted-output checkbox on both summands, while adder 2 hides it
            ' on both.
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 summand 1"
        End With
        'muxc_Adder1Summand2
        With Me.muxc_Adder1Summand2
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
        'muxc_Adder2Summand1
        With Me.muxc_Adder2Summand1
            ' The same sources as adder 1. Only the visibility of the inverted-output checkbox and
            ' the display name differ.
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
            .psControlName = "Adder 2 summand 1"
        End With
        'muxc_Adder2Summand2
        With Me.muxc_Adder2Summand2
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
        'muxc_UdCorrection_90_CtrlValue
        With Me.muxc_UdCorrection_90_CtrlValue
            .pcboMuxItems.Clear()
            ' The UD-correction control values can take either adder's sum, whose display names
            ' match the "Adder 1 Sum Out" and "Adder 2 Sum Out" entries below. They cannot take a
            ' controller output directly.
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
        'muxc_UdCorrection_90_ActualValue
        With Me.muxc_UdCorrection_90_ActualValue
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")

            ' The UD-correction actual-value lists offer the external SPI ADC channels but only
            ' on-board comparator ADC 3, not ADC 1 as the controller ADC selectors do.
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            ' Only on-board comparator ADC 3 is listed here, in direct and scaled-and-averaged
            ' forms.
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "UD corr. 90° act. value"
        End With
        'muxc_UdCorrection_0_CtrlValue
        With Me.muxc_UdCorrection_0_CtrlValue
            .pcboMuxItems.Clear()
            ' Uses the same source list as the 90° control value, in the same order.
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
        'muxc_UdCorrection_0_ActualValue
        With Me.muxc_UdCorrection_0_ActualValue
            .pcboMuxItems.Clear()
            ' Matches the 90° actual-value list, so the same position picks the same ADC in both.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "UD corr. 0° act. value"
        End With
        'muxc_PWMSetValue_90
        With Me.muxc_PWMSetValue_90
            .pcboMuxItems.Clear()
            ' The PWM inputs sit at the end of the chain. They can take the set values, the port
            ' word, either UD-correction output, any controller's PI output or either adder sum.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("SetValue_A")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            ' The 0° correction output is listed before the 90° one in both PWM input lists.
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
        'muxc_PWMSetValue_0
        With Me.muxc_PWMSetValue_0
            .pcboMuxItems.Clear()
            ' Identical to the 90° PWM input list, entry for entry.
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
        'pwmc_PWM1
        With Me.pwmc_PWM1
            ' The PWM control has no multiplexer list. It starts collapsed with output frequency 2
            ' and a symmetric limit range from -10 to 10.
            .pbchk_ExpandControl = False
            .pdOutputFrequency = 2
            .pdUoMaxValue = 10
            .pdUoMinValue = -10
            .psControlName = "PWM"
            ' Called last, after all the values above are assigned. Moving it earlier would put
            ' some of those assignments after the background colours are reset.
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        'muxc_ICM_D63_OptSigSel
        With Me.muxc_ICM_D63_OptSigSel
            ' The optical-output selectors have no "Disabled" entry. Their first entry is
            ' "Tripline Status" and the second is "Reset".
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Tripline Status")
            .pcboMuxItems.Add("Reset")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ICM_LastOptOut"
            .psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset" 'new in version 1.xx.70.66
            ' Attaches the same text to the whole multiplexer through the form's tooltip
            ' component. Reading it back from .psToolTip keeps the two copies identical.
            ToolTip_ICMIII.SetToolTip(muxc_ICM_D63_OptSigSel, .psToolTip) 'new in version 1.xx.70.66
        End With
        'muxc_OptExtD14_OptSigSel
        With Me.muxc_OptExtD14_OptSigSel
            ' Same two-entry list and tooltip handling as the ICM optical-output selector, applied
            ' to the optical extension module.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Tripline Status")
            .pcboMuxItems.Add("Reset")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "OptExtension_LastOptOut"
            .psToolTip = "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset"  'new in version 1.xx.70.66
            ToolTip_ICMIII.SetToolTip(muxc_OptExtD14_OptSigSel, .psToolTip) 'new in version 1.xx.70.66
        End With
        'muxc_ZeroCrossModulation_ActivationValue
        With Me.muxc_ZeroCrossModulation_ActivationValue
            ' Zero-crossing modulation activation can come from either USI slave's port word in
            ' three bit layouts, or from SetValue_A as the last entry. Entry texts are shown
            ' exactly as the list displays them.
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
        'cc_ZeroCrossingModulation
        With Me.cc_ZeroCrossingModulation
            .pbchk_ExpandControl = False
            .psControlName = "Zero Cross Modulation"
            ' The comparator starts deactivated, so zero-crossing modulation is not switched in
            ' when the form opens.
            .pbchk_ComparatorActivated = False
            ' The off-threshold label is given "ZCM On" and the on-threshold label "ZCM Off". Keep
            ' this pairing in mind when reading the thresholds on screen.
            .psComparatorOffThresholdLabelText = "ZCM On"
            .psComparatorOnThresholdLabelText = "ZCM Off"
            .psToolTip = "Gives the possibility to enable/disable the Zero Crossing Modulation comparator."
            ' Runs after pbchk_ExpandControl has been set to False, so it acts on the collapsed
            ' state rather than on any earlier value.
            .chk_ExpandControl_DoWork()
            ' As with the PWM control, this is called only after all the property assignments in
            ' the block.
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        'Controller out configuration

        'picc_PIController1
        With Me.picc_PIController1
            ' All three PI controllers get the same settings: collapsed, static-value output
            ' comparator disabled, and expert-mode checkbox hidden. Only their display names
            ' differ.
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With
        'picc_PIController2
        With Me.picc_PIController2
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 2"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With
        'picc_PIController3
        With Me.picc_PIController3
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 3"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        ' A WinForms CheckBox raises CheckedChanged only when its value actually changes. Forcing
        ' True and then False therefore guarantees that at least one change event fires and that
        ' the final state is off, whatever the checkbox held before.
        chk_ControllerLiveView.Checked = True 'by default live view is activated
        chk_ControllerLiveView.Checked = False 'due to a problem with Set value section, to start, need to invert the live view state

        'udcc_UdCorrectionControl0, UdCorrectionControl90
        With udcc_UdCorrectionControl0
            .pbchk_ExpandControl = False
            .pbUdCorrectionActive = False
        End With
        With udcc_UdCorrectionControl90
            .pbchk_ExpandControl = False
            .pbUdCorrectionActive = False
        End With
    End Sub

#End Region


End Class
End Namespace
