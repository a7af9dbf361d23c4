' Builds the controller configuration page of the form and sends two set values to the module.
' ControllerConfiguration_InitControls fills every multiplexer selector with its fixed list of
' sources and sets the defaults for the PWM block and the three PI controllers. The lists chain
' the blocks together: the ADC selectors feed the actual values, a controller's output can feed
' the next controller's set value, the adders take controller outputs, and the adder outputs feed
' the Ud correction and the PWM input. The two send buttons first run the same range check and
' formatting as leaving the text box. They then convert the text to a hex string and queue a write
' to this module through the USB send buffer.
Imports System
Imports ACU_Controls
Imports ACU_Controls.ctl_ICMController_ParameterNames
Imports System.Drawing.Printing
Imports System.Windows.Forms.MessageBoxButtons
Imports System.Windows.Forms.DialogResult

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Runtime.InteropServices

Imports System.Drawing.Image
Imports System.Drawing.Imaging



Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration 'FW3.3.2 Extension
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub ControllerConfiguration_InitControls()

        '****************************Controller Configuration********************************************
        '---------------------------------ADC Select 1--------------------------
        muxc_ADCSelectActualValueC1.pcboMuxItems.Clear()
        ' Clear comes before any Add, so running this setup again rebuilds the list instead of
        ' appending duplicates. Items are appended in call order, so an entry's position follows
        ' the order of these calls. Inserting or removing a line shifts every later entry by one.
        ' This holds for every multiplexer list below.
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("Disabled")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_ADCSelectActualValueC1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")
        muxc_ADCSelectActualValueC1.pbExpandControlButtonVisible = True
        muxc_ADCSelectActualValueC1.pbchk_ExpandControl = False
        muxc_ADCSelectActualValueC1.pbInvertedOutputCheckBoxVisible = False
        ' This name is the exact text of the second entry in muxc_ActualValueC1's list. The two
        ' strings tie the selector to the actual-value multiplexer it feeds, so rename both
        ' together.
        muxc_ADCSelectActualValueC1.psControlName = "ADC Select Contr.1"

        '---------------------------------Actual value 1---------------------------
        muxc_ActualValueC1.pcboMuxItems.Clear()
        muxc_ActualValueC1.pcboMuxItems.Add("Disabled")
        ' "ADC Select Contr.1" sits at position 1, counting "Disabled" as 0. In this list it
        ' stands for the output of muxc_ADCSelectActualValueC1 rather than a raw signal.
        muxc_ActualValueC1.pcboMuxItems.Add("ADC Select Contr.1")
        muxc_ActualValueC1.pcboMuxItems.Add("SetValue_B")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        muxc_ActualValueC1.pbExpandControlButtonVisible = True
        muxc_ActualValueC1.pbchk_ExpandControl = False
        ' The actual-value multiplexers for controllers 1 and 2 show the inverted-output check
        ' box. The one for controller 3 hides it.
        muxc_ActualValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC1.psControlName = "Actual value Contr.1"

        '---------------------------------Set value C1-------------------------
        muxc_SetValueC1.pcboMuxItems.Clear()
        muxc_SetValueC1.pcboMuxItems.Add("Disabled")
        ' Unlike the set-value lists for controllers 2 and 3, this list has no controller-output
        ' entry. Entries from position 4 on therefore mean different sources than in those lists.
        ' For example, position 4 is "HSPort_Sl1_Rec(13b Low)" here but "Controller 1 Out PI Part"
        ' for controller 2.
        muxc_SetValueC1.pcboMuxItems.Add("SetValue_A")
        muxc_SetValueC1.pcboMuxItems.Add("SetValue_B")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        ' This entry reads "HSPort_Sl2_Rec(20b)", whereas the other lists spell the same slot
        ' "HSPort_Sl2_Received(20b)". Any code that matches on the item text must use the spelling
        ' that appears here.
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")
        muxc_SetValueC1.pbExpandControlButtonVisible = True
        muxc_SetValueC1.pbchk_ExpandControl = False
        muxc_SetValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_SetValueC1.psControlName = "Set value Contr.1"

        '---------------------------------ADC Select 2--------------------------
        muxc_ADCSelectActualValueC2.pcboMuxItems.Clear()
        muxc_ADCSelectActualValueC2.pcboMuxItems.Add("Disabled")
        ' The controller 2 ADC selector has exactly the same thirteen entries as the controller 1
        ' selector above. Changes to one list normally need the same change in the others.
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

        '---------------------------------Actual value 2---------------------------
        muxc_ActualValueC2.pcboMuxItems.Clear()
        muxc_ActualValueC2.pcboMuxItems.Add("Disabled")
        ' This entry refers back to muxc_ADCSelectActualValueC2 through its psControlName, in the
        ' same way the controller 1 lists are linked.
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

        '---------------------------------Set value C2--------------------------
        muxc_SetValueC2.pcboMuxItems.Clear()
        muxc_SetValueC2.pcboMuxItems.Add("Disabled")
        muxc_SetValueC2.pcboMuxItems.Add("SetValue_A")
        muxc_SetValueC2.pcboMuxItems.Add("SetValue_B")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        ' Position 4 lets controller 1's PI output drive controller 2's set value, which cascades
        ' the two controllers.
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

        '---------------------------------ADC Select 3--------------------------
        muxc_ADCSelectActualValueC3.pcboMuxItems.Clear()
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

        '---------------------------------Actual value 3---------------------------
        muxc_ActualValueC3.pcboMuxItems.Clear()
        muxc_ActualValueC3.pcboMuxItems.Add("Disabled")
        ' This entry points at the controller 3 ADC selector, whose psControlName is set just
        ' above.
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
        ' This is the only actual-value multiplexer with the inverted-output check box hidden.
        muxc_ActualValueC3.pbInvertedOutputCheckBoxVisible = False
        muxc_ActualValueC3.psControlName = "Actual value Contr.3"

        '---------------------------------Set value C3--------------------------
        muxc_SetValueC3.pcboMuxItems.Clear()
        muxc_SetValueC3.pcboMuxItems.Add("Disabled")
        muxc_SetValueC3.pcboMuxItems.Add("SetValue_A")
        muxc_SetValueC3.pcboMuxItems.Add("SetValue_B")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        ' Position 4 cascades controller 2's PI output into controller 3's set value, mirroring
        ' the controller 1 to controller 2 link.
        muxc_SetValueC3.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        muxc_SetValueC3.pcboMuxItems.Add("HSPort_Sl2_Received(20b)/2")
        muxc_SetValueC3.pbExpandControlButtonVisible = True
        muxc_SetValueC3.pbchk_ExpandControl = False
        ' Controller 3's set-value multiplexer also hides the inverted-output box, while those of
        ' controllers 1 and 2 show it.
        muxc_SetValueC3.pbInvertedOutputCheckBoxVisible = False
        muxc_SetValueC3.psControlName = "Set value Contr.3"

        '-------------------------------Multiplexer adder 1 summand 1------------------------
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' All four adder inputs get the same seven-entry list. Any of the three controller outputs
        ' can therefore be summed, at positions 4 to 6.
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_B")
        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        ' Both summands of adder 1 show the inverted-output check box.
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"

        '-------------------------------Multiplexer adder 1 summand 2------------------------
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

        '-------------------------------Multiplexer adder 2 summand 1------------------------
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
        ' Both summands of adder 2 hide the inverted-output check box, unlike adder 1.
        muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = False
        muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"

        '-------------------------------Multiplexer adder 2 summand 2------------------------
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

        '-------------------------------Multiplexer UD Corr. 0° ctrl. value------------------------
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Clear()
        ' The Ud correction control value can come from either adder's sum, at positions 4 and 5.
        ' This places it after the adders in the chain.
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

        '-------------------------------Multiplexer UD Corr. 0° act. value------------------------
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Clear()
        ' The Ud correction actual value offers the external SPI ADC channels and on-board
        ' comparator ADC 3.
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")
        ' Only comparator ADC 3 is offered here, so this list has eleven entries instead of the
        ' thirteen in the controller ADC selectors.
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")
        muxc_UdCorrection_0_ActualValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_0_ActualValue.pbchk_ExpandControl = False
        muxc_UdCorrection_0_ActualValue.pbInvertedOutputCheckBoxVisible = False
        muxc_UdCorrection_0_ActualValue.psControlName = "UD corr. 0° act. value"


        'PWM Set Value
        muxc_PWMSetValue_0.pcboMuxItems.Clear()
        ' The PWM 0° input is the end of the chain. It can take a set value, the Ud correction
        ' output, any controller output or any adder sum.
        muxc_PWMSetValue_0.pcboMuxItems.Add("Disabled")
        muxc_PWMSetValue_0.pcboMuxItems.Add("SetValue_A")
        muxc_PWMSetValue_0.pcboMuxItems.Add("SetValue_B")
        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        ' "Ud Corr. 0° Out" is at position 4 and "Unused" fills position 5. As a result,
        ' "Controller 1 Out PI Part" is at 6 and "Adder 2 Sum Out" at 10.
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ud Corr. 0° Out")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Unused")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Controller 1 Out PI Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Controller 2 Out PI Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Controller 3 Out PI Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Adder 1 Sum Out")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Adder 2 Sum Out")

        ' Like the other multiplexers, this one starts collapsed with its expand button visible.
        muxc_PWMSetValue_0.pbExpandControlButtonVisible = True
        muxc_PWMSetValue_0.pbchk_ExpandControl = False
        muxc_PWMSetValue_0.pbInvertedOutputCheckBoxVisible = False
        muxc_PWMSetValue_0.psControlName = "PWM 0° input"

        '--------------------------------------------------------------------------------------------------------------------
        pwmc_PWM1.pbchk_ExpandControl = False
        ' The PWM block starts collapsed with its mode selection enabled. It has an output
        ' frequency of 20 and a Uo range from -10 to 10.
        pwmc_PWM1.psControlName = "PWM Primary Controlled"
        ' This mode index is set before the other defaults and before the background-color reset
        ' below.
        pwmc_PWM1.piModeSelectedIndex = 5
        pwmc_PWM1.pbModeEnable = True
        pwmc_PWM1.pdOutputFrequency = 20
        pwmc_PWM1.pdUoMaxValue = 10
        pwmc_PWM1.pdUoMinValue = -10
        ' This call runs after all the default assignments above. The field colors are reset once,
        ' with these defaults already in place.
        pwmc_PWM1.ChangeAllFieldBackColorsToUnchangedFieldContent()




        '-------------------------------Multiplexer last optical output signal source ICM---------------------------
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Clear()
        ' The ICM last-optical-output selector offers only two sources, at positions 0 and 1.
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_ICM_D63_OptSigSel.pbExpandControlButtonVisible = True
        muxc_ICM_D63_OptSigSel.pbchk_ExpandControl = False
        muxc_ICM_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_ICM_D63_OptSigSel.psControlName = "ICM_LastOptOut"
        ' The same text is set through psToolTip and through the form's ToolTip_ICMIII component.
        ' Change both strings together.
        muxc_ICM_D63_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
        ToolTip_ICMIII.SetToolTip(muxc_ICM_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")

        '-------------------------------Multiplexer last optical output signal source OptEx---------------------------
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Clear()
        ' The Optical Extension selector mirrors the ICM one, with the same two entries in the
        ' same order.
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_OptExtD14_OptSigSel.pbExpandControlButtonVisible = True
        muxc_OptExtD14_OptSigSel.pbchk_ExpandControl = False
        muxc_OptExtD14_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_OptExtD14_OptSigSel.psControlName = "OptExtension_LastOptOut"
        muxc_OptExtD14_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset"
        ' As with the ICM selector, the tooltip text appears twice and must be kept identical.
        ToolTip_ICMIII.SetToolTip(muxc_OptExtD14_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset")


        '****************************Controller Block********************************************

        '-----------------------------------PI Controller 1------------------------------
        picc_PIController1.pbchk_ExpandControl = False
        ' Each PI controller starts collapsed, with the static-value output comparator disabled
        ' and the expert-mode check box hidden.
        picc_PIController1.psControlName = "PI controller 1"
        picc_PIController1.pbStaticValueOutComparatorEnable = False
        picc_PIController1.pbchk_ExpertMode_Visible = False

        '-----------------------------------PI Controller 2------------------------------
        picc_PIController2.pbchk_ExpandControl = False
        ' Controller 2 gets the same three settings as controller 1.
        picc_PIController2.psControlName = "PI controller 2"
        picc_PIController2.pbStaticValueOutComparatorEnable = False
        picc_PIController2.pbchk_ExpertMode_Visible = False

        '-----------------------------------PI Controller 3------------------------------
        picc_PIController3.pbchk_ExpandControl = False
        ' Controller 3 gets the same settings, which completes the identical setup of all three PI
        ' controllers.
        picc_PIController3.psControlName = "PI controller 3"
        picc_PIController3.pbStaticValueOutComparatorEnable = False
        picc_PIController3.pbchk_ExpertMode_Visible = False


        'IMPORTANT: KEEP THIS AT THE END AS CONTROLS SHOULD BE UPDATED HERE
        chk_ControllerLiveView.Checked = True 'is changed here to false to init all live view textbox background colors at once
        chk_ControllerLiveView.Checked = False 'now we have set it to default


    End Sub

    '--------------------------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Sends set value A
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        'May23,2014

        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' The text has just been passed through tbo_SetValueX_Leave, so the string parsed here is
        ' whatever that check wrote back. The value goes into parameter "FSP030_SetValue_A" with
        ' the "WR" command and this module's USI and module numbers from strctModulePosition. The
        ' pair 11 and -11 given to the converter also appears as the limits in
        ' tbo_SetValueX_Leave, so keep them aligned.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                    strctModulePosition.iUSINr, _
                                                    strctModulePosition.iModuleNr, _
                                                    "FSP030_SetValue_A", _
                                                    mod_Convert.mod_Convert_DoubleToHexString( _
                                                        mod_Convert.mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, _
                                                        11, _
                                                        -11, _
                                                        32, 5.122274161577754E-09))

    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Sends set value B
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        'May23,2014

        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        ' This counterpart of the set-value A send writes "FSP031_SetValue_B" with identical
        ' conversion arguments. A change to the scaling or range in one sender needs the same
        ' change in the other.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                    strctModulePosition.iUSINr, _
                                                    strctModulePosition.iModuleNr, _
                                                    "FSP031_SetValue_B", _
                                                    mod_Convert.mod_Convert_DoubleToHexString( _
                                                        mod_Convert.mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, _
                                                        11, _
                                                        -11, _
                                                        32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' One Leave handler serves both set-value boxes. The send buttons also call it directly with
    ''' Nothing as the event arguments, so the code must not use e. Casting sender to TextBox means
    ''' only a TextBox may be passed.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(sender As Object, e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        '-Check range of textbox, January 28, 2013
        Dim tboSetValue As TextBox = sender
        ' This drops the "tbo_" prefix from the control name for use in the message text. For
        ' example, "tbo_SetValueA" has 13 characters, and keeping the rightmost 13 - 4 = 9 gives
        ' "SetValueA".
        Dim sTextBoxName_shortend As String = mod_Functions.mod_Functions_StringRight(tboSetValue.Name, tboSetValue.Name.Length - "tbo_".Length)
        ' The check and reformat are skipped until bFormCompletelyLoaded is True. Until then,
        ' leaving a box, or pressing a send button, uses the text exactly as typed.
        If bFormCompletelyLoaded = True Then
            ' The text is checked against 11 and -11 and builds its message from "The "SetValueA"
            ' must not" with unit "V". The format pattern is "0.00". The returned string replaces
            ' the box text, so the send methods read the checked value.
            tboSetValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tboSetValue.Text, _
                                                             11, _
                                                             -11, _
                                                            "The """ & sTextBoxName_shortend & """ must not", "V", _
                                                             "0.00", _
                                                             sTextBoxName_shortend, False)
        End If

    End Sub
    '------------------------------------------------------------------------------------------------------------------------
End Class
End Namespace
