' Sets up the starting state of the controller-configuration tab. It rebuilds each selector's list
' of text entries, sets its expand and inverted-output options, and gives it a display name. Read
' together, the entries form a signal chain: ADC channels feed the actual-value selectors, each PI
' controller's output can feed the next controller's set value and the adders, the adder outputs
' feed the Ud correction stages, and all of these can feed the two PWM inputs. After that, the
' PWM, comparator, PI controller and Ud correction controls get default values, and two checkboxes
' are set so that their change handlers run.
Imports System.Windows.Forms.DataVisualization.Charting

Imports ACU_Controls
Imports Power_Config_Advanced

Imports MessagingToolkit.QRCode.Codec

Imports MessagingToolkit.QRCode.Codec.Data

'to be able to use the following line iTextSharp.tex.BaseFont
Imports iTextSharp.text
Imports iTextSharp.text.pdf
#Const DoNotSendProtocolsToController = False

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Initializing TabPage ControllerConfiguration"

    ''' <summary>
    ''' Every line reads or writes a control of the form, so the controls must already be
    ''' constructed before this runs. The mux lists are cleared before they are filled, so running
    ''' this again rebuilds them. The PWM mode list is only trimmed, never reset, so each extra call
    ''' removes two more of its mode entries.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        'MuxControllerActualValue1
        muxc_ADCSelectActualValueC1.pcboMuxItems.Clear()
        ' Because of the Clear just above, these Add calls define the whole list, and each entry's
        ' position is fixed by the order of the calls. Position 0 is "Disabled" in every mux list
        ' here except the two optical-signal selectors near the end.
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("Disabled")

        ' This ADC-select list has 13 entries: Disabled at 0, ExtSPI_3 channels 1 to 4 at
        ' positions 1 to 4, ExtSPI_4 channels 1 to 4 at 5 to 8, and the four on-board entries at 9
        ' to 12. Controllers 2 and 3 get the same entries in the same order, so a position names
        ' the same channel in all three lists.
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

        ' Only on-board ADC_1 and ADC_3 are offered. The Ud correction actual-value lists further
        ' down leave out the two ADC_1 entries, so "OnBrd_Comparator_ADC_3_Direct" sits at
        ' position 11 here but at position 9 in those lists.
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

        ' The ADC selectors show the expand button, start collapsed, and hide the inverted-output
        ' checkbox. The actual-value selectors they feed may show that checkbox.
        muxc_ADCSelectActualValueC1.pbExpandControlButtonVisible = True
        muxc_ADCSelectActualValueC1.pbchk_ExpandControl = False
        muxc_ADCSelectActualValueC1.pbInvertedOutputCheckBoxVisible = False

        ' This name is the same text offered as entry 1 of muxc_ActualValueC1 below. The two
        ' strings are matched only by hand, so renaming one leaves the other as it was.
        muxc_ADCSelectActualValueC1.psControlName = "ADC Select Contr.1"

        muxc_ActualValueC1.pcboMuxItems.Clear()
        muxc_ActualValueC1.pcboMuxItems.Add("Disabled")
        ' Entry 1 selects the output of the ADC selector configured just above. That gives a
        ' two-stage choice: first pick the channel there, then pick "ADC Select Contr.1" here.
        muxc_ActualValueC1.pcboMuxItems.Add("ADC Select Contr.1")
        muxc_ActualValueC1.pcboMuxItems.Add("SetValue_B")


        ' The actual-value lists put both 20b port entries first and the split 13b/14b entries
        ' after them. For example, "HSPort_Sl1_Rec(13b Low)" is at position 5 here, but at
        ' position 4 in muxc_SetValueC1, where entries are grouped by port.
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")

        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

        muxc_ActualValueC1.pbExpandControlButtonVisible = True
        muxc_ActualValueC1.pbchk_ExpandControl = False
        ' The inverted-output checkbox is shown for the actual-value and set-value selectors of
        ' controllers 1 and 2 but hidden for controller 3. When copying a block between
        ' controllers, check this flag.
        muxc_ActualValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC1.psControlName = "Actual value Contr.1"


        muxc_SetValueC1.pcboMuxItems.Clear()
        muxc_SetValueC1.pcboMuxItems.Add("Disabled")
        ' The set-value lists offer SetValue_A at position 1, where the actual-value lists offer
        ' their ADC selector instead. SetValue_B is at position 2 in both.
        muxc_SetValueC1.pcboMuxItems.Add("SetValue_A")
        muxc_SetValueC1.pcboMuxItems.Add("SetValue_B")

        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

        ' This list has 10 entries. The 20b entry for slave 2 is worded differently here than in
        ' the lists for controllers 2 and 3, so code that compares entry text must take the exact
        ' strings into account.
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        ' The halved 20b entry is last: position 9 in this list, but position 10 in the controller
        ' 2 and 3 lists, because those insert a controller output earlier in the list.
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")
        muxc_SetValueC1.pbExpandControlButtonVisible = True
        muxc_SetValueC1.pbchk_ExpandControl = False
        muxc_SetValueC1.pbInvertedOutputCheckBoxVisible = True

        muxc_SetValueC1.psControlName = "Set value Contr.1"

        muxc_ADCSelectActualValueC2.pcboMuxItems.Clear()
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("Disabled")

        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

        muxc_ADCSelectActualValueC2.pbExpandControlButtonVisible = True
        muxc_ADCSelectActualValueC2.pbchk_ExpandControl = False
        muxc_ADCSelectActualValueC2.pbInvertedOutputCheckBoxVisible = False

        muxc_ADCSelectActualValueC2.psControlName = "ADC Select Contr.2"


        muxc_ActualValueC2.pcboMuxItems.Clear()
        muxc_ActualValueC2.pcboMuxItems.Add("Disabled")
        muxc_ActualValueC2.pcboMuxItems.Add("ADC Select Contr.2")
        muxc_ActualValueC2.pcboMuxItems.Add("SetValue_B")


        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")

        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

        muxc_ActualValueC2.pbExpandControlButtonVisible = True
        muxc_ActualValueC2.pbchk_ExpandControl = False
        muxc_ActualValueC2.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC2.psControlName = "Actual value Contr.2"

        muxc_SetValueC2.pcboMuxItems.Clear()
        muxc_SetValueC2.pcboMuxItems.Add("Disabled")
        muxc_SetValueC2.pcboMuxItems.Add("SetValue_A")
        muxc_SetValueC2.pcboMuxItems.Add("SetValue_B")

        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")

        ' Offering controller 1's PI output at position 4 lets controller 2's set value come from
        ' controller 1. Every later entry moves down one place compared with muxc_SetValueC1; for
        ' example, "HSPort_Sl1_Rec(13b Low)" goes from 4 to 5.
        muxc_SetValueC2.pcboMuxItems.Add("Controller 1 Out PI Part")

        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")
        muxc_SetValueC2.pbExpandControlButtonVisible = True
        muxc_SetValueC2.pbchk_ExpandControl = False
        muxc_SetValueC2.pbInvertedOutputCheckBoxVisible = True
        muxc_SetValueC2.psControlName = "Set value Contr.2"


        'MuxControllerActualValue3
        muxc_ADCSelectActualValueC3.pcboMuxItems.Clear()
        ' Same 13-entry ADC list as for controllers 1 and 2, so positions match across all three.
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("Disabled")

        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_ADCSelectActualValueC3.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

        muxc_ADCSelectActualValueC3.pbExpandControlButtonVisible = True
        muxc_ADCSelectActualValueC3.pbchk_ExpandControl = False
        muxc_ADCSelectActualValueC3.pbInvertedOutputCheckBoxVisible = False

        muxc_ADCSelectActualValueC3.psControlName = "ADC Select Contr.3"


        muxc_ActualValueC3.pcboMuxItems.Clear()
        muxc_ActualValueC3.pcboMuxItems.Add("Disabled")
        muxc_ActualValueC3.pcboMuxItems.Add("ADC Select Contr.3")
        muxc_ActualValueC3.pcboMuxItems.Add("SetValue_B")


        muxc_ActualValueC3.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_ActualValueC3.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")

        muxc_ActualValueC3.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_ActualValueC3.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_ActualValueC3.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_ActualValueC3.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

        muxc_ActualValueC3.pbExpandControlButtonVisible = True
        muxc_ActualValueC3.pbchk_ExpandControl = False
        ' Unlike controllers 1 and 2, controller 3 hides the inverted-output checkbox on both its
        ' actual-value and set-value selectors.
        muxc_ActualValueC3.pbInvertedOutputCheckBoxVisible = False
        muxc_ActualValueC3.psControlName = "Actual value Contr.3"


        muxc_SetValueC3.pcboMuxItems.Clear()
        muxc_SetValueC3.pcboMuxItems.Add("Disabled")
        muxc_SetValueC3.pcboMuxItems.Add("SetValue_A")
        muxc_SetValueC3.pcboMuxItems.Add("SetValue_B")

        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        ' Controller 2's output is offered here at the same position 4, so controller 3 can be
        ' cascaded after controller 2. No set-value list here offers controller 3's output; it
        ' reaches only the adders and the PWM inputs.
        muxc_SetValueC3.pcboMuxItems.Add("Controller 2 Out PI Part")

        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")

        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")
        muxc_SetValueC3.pbExpandControlButtonVisible = True
        muxc_SetValueC3.pbchk_ExpandControl = False
        muxc_SetValueC3.pbInvertedOutputCheckBoxVisible = False

        muxc_SetValueC3.psControlName = "Set value Contr.3"

        ' All four summand lists have the same 7 entries: Disabled, SetValue_A, SetValue_B, the
        ' slave 1 20b port, and the three PI outputs at 4, 5 and 6. For example, position 6 means
        ' controller 3's output in any summand.
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_B")

        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        ' The inverted-output checkbox is shown for both summands of adder 1 and hidden for both
        ' summands of adder 2. This is the only difference between the adder blocks apart from
        ' their names.
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"


        muxc_Adder1Summand2.pcboMuxItems.Clear()
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_A")
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_B")

        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"


        muxc_Adder2Summand1.pcboMuxItems.Clear()
        muxc_Adder2Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_A")
        muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_B")

        muxc_Adder2Summand1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_Adder2Summand1.pbExpandControlButtonVisible = True
        muxc_Adder2Summand1.pbchk_ExpandControl = False
        muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = False
        muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"


        muxc_Adder2Summand2.pcboMuxItems.Clear()
        muxc_Adder2Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_A")
        muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_B")

        muxc_Adder2Summand2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_Adder2Summand2.pbExpandControlButtonVisible = True
        muxc_Adder2Summand2.pbchk_ExpandControl = False
        muxc_Adder2Summand2.pbInvertedOutputCheckBoxVisible = False
        muxc_Adder2Summand2.psControlName = "Adder 2 summand 2"



        ' The Ud correction control-value lists take the two adder sums at positions 4 and 5. They
        ' do not offer any controller output directly, so a PI output reaches a Ud correction
        ' stage only through an adder.
        muxc_UdCorrection_90_CtrlValue.pcboMuxItems.Clear()
        muxc_UdCorrection_90_CtrlValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_90_CtrlValue.pcboMuxItems.Add("SetValue_A")
        muxc_UdCorrection_90_CtrlValue.pcboMuxItems.Add("SetValue_B")

        muxc_UdCorrection_90_CtrlValue.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_UdCorrection_90_CtrlValue.pcboMuxItems.Add("Adder 1 Sum Out")
        muxc_UdCorrection_90_CtrlValue.pcboMuxItems.Add("Adder 2 Sum Out")
        muxc_UdCorrection_90_CtrlValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_90_CtrlValue.pbchk_ExpandControl = False
        muxc_UdCorrection_90_CtrlValue.pbInvertedOutputCheckBoxVisible = False
        muxc_UdCorrection_90_CtrlValue.psControlName = "UD Corr. 90° ctrl. value"


        ' This actual-value list reads the same ExtSPI channels as the ADC selectors, in the same
        ' order at positions 1 to 8, but has 11 entries instead of 13.
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Clear()
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")

        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_UdCorrection_90_ActualValue.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")

        muxc_UdCorrection_90_ActualValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_90_ActualValue.pbchk_ExpandControl = False
        muxc_UdCorrection_90_ActualValue.pbInvertedOutputCheckBoxVisible = False
        muxc_UdCorrection_90_ActualValue.psControlName = "UD corr. 90° act. value"


        ' The 0° Ud correction lists repeat the 90° lists entry for entry, so the same position
        ' selects the same signal for both phases.
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Clear()
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("SetValue_A")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("SetValue_B")

        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Adder 1 Sum Out")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Adder 2 Sum Out")
        muxc_UdCorrection_0_CtrlValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_0_CtrlValue.pbchk_ExpandControl = False
        muxc_UdCorrection_0_CtrlValue.pbInvertedOutputCheckBoxVisible = False
        muxc_UdCorrection_0_CtrlValue.psControlName = "UD Corr. 0° ctrl. value"


        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Clear()
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")

        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")

        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_0_ActualValue.pbchk_ExpandControl = False
        muxc_UdCorrection_0_ActualValue.pbInvertedOutputCheckBoxVisible = False
        muxc_UdCorrection_0_ActualValue.psControlName = "UD corr. 0° act. value"

        ' The PWM input lists are the widest, with 11 entries: Disabled 0, SetValue_A 1,
        ' SetValue_B 2, slave 1 20b 3, Ud correction 0° 4, Ud correction 90° 5, controllers 1 to 3
        ' at 6 to 8, and adders 1 and 2 at 9 and 10. The Ud correction 0° output comes before 90°
        ' even though this is the 90° input.
        muxc_PWMSetValue_90.pcboMuxItems.Clear()
        muxc_PWMSetValue_90.pcboMuxItems.Add("Disabled")
        muxc_PWMSetValue_90.pcboMuxItems.Add("SetValue_A")
        muxc_PWMSetValue_90.pcboMuxItems.Add("SetValue_B")

        muxc_PWMSetValue_90.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_PWMSetValue_90.pcboMuxItems.Add("Ud Corr. 0° Out")
        muxc_PWMSetValue_90.pcboMuxItems.Add("Ud Corr. 90° Out")
        muxc_PWMSetValue_90.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_PWMSetValue_90.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_PWMSetValue_90.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_PWMSetValue_90.pcboMuxItems.Add("Adder 1 Sum Out")
        muxc_PWMSetValue_90.pcboMuxItems.Add("Adder 2 Sum Out")
        muxc_PWMSetValue_90.pbExpandControlButtonVisible = True
        muxc_PWMSetValue_90.pbchk_ExpandControl = False
        muxc_PWMSetValue_90.pbInvertedOutputCheckBoxVisible = False
        muxc_PWMSetValue_90.psControlName = "PWM 90° input"


        muxc_PWMSetValue_0.pcboMuxItems.Clear()
        muxc_PWMSetValue_0.pcboMuxItems.Add("Disabled")
        muxc_PWMSetValue_0.pcboMuxItems.Add("SetValue_A")
        muxc_PWMSetValue_0.pcboMuxItems.Add("SetValue_B")

        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ud Corr. 0° Out")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ud Corr. 90° Out")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Adder 1 Sum Out")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Adder 2 Sum Out")
        muxc_PWMSetValue_0.pbExpandControlButtonVisible = True
        muxc_PWMSetValue_0.pbchk_ExpandControl = False
        muxc_PWMSetValue_0.pbInvertedOutputCheckBoxVisible = False
        muxc_PWMSetValue_0.psControlName = "PWM 0° input"

        ' PWM defaults: collapsed, output frequency 2, and Uo limited to the range -10 to 10. This
        ' code does not state the units.
        pwmc_PWM1.pbchk_ExpandControl = False
        pwmc_PWM1.pdOutputFrequency = 2
        pwmc_PWM1.pdUoMaxValue = 10
        pwmc_PWM1.pdUoMinValue = -10
        pwmc_PWM1.psControlName = "PWM"
        ' The two identical calls remove the entries originally at positions 4 and 5, because the
        ' first removal moves position 5 down to 4. The mode list must therefore hold at least six
        ' entries. Since nothing refills it, this must run once per control.
        pwmc_PWM1.pcboModeItems.RemoveAt(4)
        pwmc_PWM1.pcboModeItems.RemoveAt(4)
        ' This call comes after every value for this control has been assigned, so whatever it
        ' does to the field colours sees the final defaults.
        pwmc_PWM1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' There is no Disabled entry here: position 0 is "Tripline Status" and position 1 is
        ' "Reset", so one of the two signals is always selected.
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Clear()
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_ICM_D63_OptSigSel.pbExpandControlButtonVisible = True
        muxc_ICM_D63_OptSigSel.pbchk_ExpandControl = False
        muxc_ICM_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_ICM_D63_OptSigSel.psControlName = "ICM_LastOptOut"
        ' The same text is given to the control's own tooltip property and to the form's tooltip
        ' provider. When editing, change both strings together.
        muxc_ICM_D63_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
        ToolTip_ICMIII.SetToolTip(muxc_ICM_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")

        muxc_OptExtD14_OptSigSel.pcboMuxItems.Clear()
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_OptExtD14_OptSigSel.pbExpandControlButtonVisible = True
        muxc_OptExtD14_OptSigSel.pbchk_ExpandControl = False
        muxc_OptExtD14_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_OptExtD14_OptSigSel.psControlName = "OptExtension_LastOptOut"
        ' Same two-entry layout as the ICM selector above, with matching tooltip text in two
        ' places.
        muxc_OptExtD14_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset"
        ToolTip_ICMIII.SetToolTip(muxc_OptExtD14_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset")

        ' This list has 8 entries: Disabled, three bit-range views of each of two slave ports at
        ' positions 1 to 6, and SetValue_A last at position 7. In most other lists SetValue_A is
        ' at position 1.
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Clear()
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("Disabled")
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("HSPort_USI_Slve_1[31..12]")
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("HSPort_USI_Slve_1[17...5],GND[6..0]")
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("HSPort_USI_Slve_1[31..18],GND[5..0]")
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("HSPort_USI_Slve_2[31..12]")
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("HSPort_USI_Slve_2[17...5],GND[6..0]")
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("HSPort_USI_Slve_2[31..18],GND[5..0]")
        muxc_ZeroCrossModulation_ActivationValue.pcboMuxItems.Add("SetValue_A")
        muxc_ZeroCrossModulation_ActivationValue.pbExpandControlButtonVisible = True
        muxc_ZeroCrossModulation_ActivationValue.pbchk_ExpandControl = False
        muxc_ZeroCrossModulation_ActivationValue.pbInvertedOutputCheckBoxVisible = False
        muxc_ZeroCrossModulation_ActivationValue.psControlName = "Zero Crossing Modulation"

        ' 0.ToString("0") produces "0", so the shift value box starts at zero, written in the same
        ' format used elsewhere.
        tbo_ZeroCrossingModulationShiftValue.Text = 0.ToString("0")

        cc_ZeroCrossingModulation.pbchk_ExpandControl = False
        cc_ZeroCrossingModulation.psControlName = "Zero Cross Modulation"
        ' The comparator starts deactivated, with the label text for each threshold set here.
        cc_ZeroCrossingModulation.pbchk_ComparatorActivated = False
        cc_ZeroCrossingModulation.psComparatorOffThresholdLabelText = "ZCM On"
        cc_ZeroCrossingModulation.psComparatorOnThresholdLabelText = "ZCM Off"
        cc_ZeroCrossingModulation.psToolTip = "Gives the possibility to enable/disable the Zero Crossing Modulation comparator."
        ' The expand routine is called directly after the flag is set, so the collapsed state is
        ' applied now rather than waiting for an event.
        cc_ZeroCrossingModulation.chk_ExpandControl_DoWork()
        cc_ZeroCrossingModulation.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Firing-signal synchronization starts disabled, with an offset of "0".
        chk_FiringSignalSynchronizationEnable.Checked = False
        tbo_FiringSignalSynchronizationOffset.Text = 0.ToString("0")

        ' In WinForms, setting Checked to a value it already has raises no CheckedChanged event.
        ' The handler is therefore called directly, so any UI that depends on expert mode is
        ' updated even when the box was already unchecked.
        chk_ExpertMode.Checked = False
        chk_ExpertMode_CheckedChanged(chk_ExpertMode, System.EventArgs.Empty)

        ' The three PI controller blocks differ only in name. Each starts collapsed, with the
        ' static-value output comparator off and the expert-mode checkbox hidden.
        picc_PIController1.pbchk_ExpandControl = False
        picc_PIController1.psControlName = "PI controller 1"
        picc_PIController1.pbStaticValueOutComparatorEnable = False
        picc_PIController1.pbchk_ExpertMode_Visible = False
        picc_PIController2.pbchk_ExpandControl = False
        picc_PIController2.psControlName = "PI controller 2"
        picc_PIController2.pbStaticValueOutComparatorEnable = False
        picc_PIController2.pbchk_ExpertMode_Visible = False
        picc_PIController3.pbchk_ExpandControl = False
        picc_PIController3.psControlName = "PI controller 3"
        picc_PIController3.pbStaticValueOutComparatorEnable = False
        picc_PIController3.pbchk_ExpertMode_Visible = False

        ' Setting True and then False guarantees that CheckedChanged fires at least once and ends
        ' with the box unchecked. If it was already False, both assignments raise the event; if it
        ' was True, only the second one does.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

        ' Both Ud correction controls start collapsed and inactive, matching the Disabled-capable
        ' selectors that feed them.
        udcc_UdCorrectionControl0.pbchk_ExpandControl = False
        udcc_UdCorrectionControl0.pbUdCorrectionActive = False

        udcc_UdCorrectionControl90.pbchk_ExpandControl = False
        udcc_UdCorrectionControl90.pbUdCorrectionActive = False

    End Sub

#End Region

End Class
End Namespace
