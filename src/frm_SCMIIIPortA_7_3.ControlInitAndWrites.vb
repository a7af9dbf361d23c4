' Sets up and drives the module's settings screen. InitAllControls sets the captions and button
' visibility of the embedded mux, controller, adder and interlock user controls in code. The Write
' methods read those controls back, join their values into hex strings and queue each string with
' WriteIntoUSBSendBuffer under a parameter name. Every queued write goes to the USI and module
' numbers held in strctModulePosition. The check box handlers keep each box's colour and caption
' in step with its Checked state, the Leave handlers range-check and reformat typed values, and
' the command buttons ask for confirmation before queuing anything.
Option Strict On
Option Explicit On

Imports ZedGraph
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Imports NationalInstruments.NI4882
Imports ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Initialisation of all the controls, which are most often displayed or configured depending on the used screen resolution
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitAllControls()
        'Specific control initialisation during Form Initialization --> replaced standard design time init
        MuxControlController1SetValue.pbExpandControlButtonVisible = True
        ' Each of these mux controls gets the same four settings: expand button shown, expanded
        ' state off, invert check box shown, and a caption. The controller 1 and controller 2 set
        ' value and actual value muxes differ only in caption.
        MuxControlController1SetValue.pbchk_ExpandControl = False
        MuxControlController1SetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1SetValue.psControlName = "Setvalue Controller 1"
        MuxControlController1ActualValue.pbExpandControlButtonVisible = True
        MuxControlController1ActualValue.pbchk_ExpandControl = False
        MuxControlController1ActualValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1ActualValue.psControlName = "Actualvalue Controller 1"
        MuxControlController2SetValue.pbExpandControlButtonVisible = True
        MuxControlController2SetValue.pbchk_ExpandControl = False
        MuxControlController2SetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2SetValue.psControlName = "Setvalue Controller 2"
        MuxControlController2ActualValue.pbExpandControlButtonVisible = True
        MuxControlController2ActualValue.pbchk_ExpandControl = False
        MuxControlController2ActualValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2ActualValue.psControlName = "Actualvalue Controller 2"

        ' Both PI controllers have the comparator options, the expert mode check box and the
        ' coefficient selector switched off, so only the basic controller view is offered. Their
        ' settings are identical apart from the caption.
        PiController1Control.psControlName = "PI Controller 1"
        PiController1Control.pbStaticValueOutComparatorEnable = False
        PiController1Control.pbP2LogicCombinedComparatorEnable = False
        PiController1Control.pbchk_ExpertMode_Visible = False
        PiController1Control.pbCoeffSelectorImplemented = False
        PiController1Control.pbchk_ExpandControl = False
        PiController2Control.psControlName = "PI Controller 2"
        PiController2Control.pbStaticValueOutComparatorEnable = False
        PiController2Control.pbP2LogicCombinedComparatorEnable = False
        PiController2Control.pbchk_ExpertMode_Visible = False
        PiController2Control.pbCoeffSelectorImplemented = False
        PiController2Control.pbchk_ExpandControl = False

        ' These two controls are only collapsed; no caption is set here, so they keep the caption
        ' they already have.
        DifferenceMultiplierController1.pbchk_ExpandControl = False
        DifferenceMultiplierController2.pbchk_ExpandControl = False

        TimingVoltageControl.pbchk_ExpandControl = False
        TimingVoltageControl.psControlName = "Timing Offset"

        ' Adders and their input muxes follow one naming pattern: controller number, then adder
        ' number, then input number. For example, "Contr.1 Adder 2 In 1" is the first input of
        ' adder 2 of controller 1.
        Adder1Controller1Control.pbchk_ExpandControl = False
        Adder1Controller1Control.psControlName = "Controller 1 Adder 1"
        Adder2Controller1Control.pbchk_ExpandControl = False
        Adder2Controller1Control.psControlName = "Controller 1 Adder 2"

        MuxControlController1Adder1Mux1.pbExpandControlButtonVisible = True
        MuxControlController1Adder1Mux1.pbchk_ExpandControl = False
        MuxControlController1Adder1Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder1Mux1.psControlName = "Contr.1 Adder 1 In 1"
        MuxControlController1Adder1Mux2.pbExpandControlButtonVisible = True
        MuxControlController1Adder1Mux2.pbchk_ExpandControl = False
        MuxControlController1Adder1Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder1Mux2.psControlName = "Contr.1 Adder 1 In 2"
        MuxControlController1Adder2Mux1.pbExpandControlButtonVisible = True
        MuxControlController1Adder2Mux1.pbchk_ExpandControl = False
        MuxControlController1Adder2Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder2Mux1.psControlName = "Contr.1 Adder 2 In 1"
        MuxControlController1Adder2Mux2.pbExpandControlButtonVisible = True
        MuxControlController1Adder2Mux2.pbchk_ExpandControl = False
        MuxControlController1Adder2Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder2Mux2.psControlName = "Contr.1 Adder 2 In 2"

        ' Controller 2's adders and adder input muxes repeat controller 1's settings exactly, with
        ' only the controller number changed in each caption.
        Adder1Controller2Control.pbchk_ExpandControl = False
        Adder1Controller2Control.psControlName = "Controller 2 Adder 1"
        Adder2Controller2Control.pbchk_ExpandControl = False
        Adder2Controller2Control.psControlName = "Controller 2 Adder 2"

        MuxControlController2Adder1Mux1.pbExpandControlButtonVisible = True
        MuxControlController2Adder1Mux1.pbchk_ExpandControl = False
        MuxControlController2Adder1Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder1Mux1.psControlName = "Contr.2 Adder 1 In 1"
        MuxControlController2Adder1Mux2.pbExpandControlButtonVisible = True
        MuxControlController2Adder1Mux2.pbchk_ExpandControl = False
        MuxControlController2Adder1Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder1Mux2.psControlName = "Contr.2 Adder 1 In 2"
        MuxControlController2Adder2Mux1.pbExpandControlButtonVisible = True
        MuxControlController2Adder2Mux1.pbchk_ExpandControl = False
        MuxControlController2Adder2Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder2Mux1.psControlName = "Contr.2 Adder 2 In 1"
        MuxControlController2Adder2Mux2.pbExpandControlButtonVisible = True
        MuxControlController2Adder2Mux2.pbchk_ExpandControl = False
        MuxControlController2Adder2Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder2Mux2.psControlName = "Contr.2 Adder 2 In 2"

        StaticConverterControl1.psControlName = "Static Converter Control"
        StaticConverterControl1.pbchk_ExpandControl = False
        StaticConverterControl1.pbSyncEdgeMux = False

        ' Checked is set to False, and the caption and colour are also written directly. Assigning
        ' False to a box that is already unchecked raises no CheckedChanged, so
        ' SourceThreePhaseSync_CheckedChanged would not run to set them. The values written here
        ' match that handler's unchecked branch.
        chk_SourceThreePhaseSync.Checked = False
        chk_SourceThreePhaseSync.Text = "External Three-Phase-Sync"
        chk_SourceThreePhaseSync.BackColor = ProjectWideConstants.cColorLightGreen

        'The central list connection is defined within the init all controls in form_setup.vb for each module form individually
        'if the central interlock list is not automatically connected, a call of the Init and connect method will implicitly set the module to new interlock model
        '-> set the parameters here.
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        ' The three bit selectors made visible here are the same three values that
        ' WriteFSP064_InterlockSelectMUX sends: main contactor, PSS and external controller lock.
        ' The module controller lock selector is hidden and is not part of that write.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = True
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.piMaxNumberOfTripLines = 1


        'DAC mux invert button visible
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' The DAC muxes show the invert check box because WriteDAC_Settings reads pbInvertedOutput
        ' from each of them to build its inverted bits field. Their expand buttons are hidden in
        ' the next group.
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        'DAC mux expand button invisible
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbExpandControlButtonVisible = False

        'HighspeedInput mux value list init
        HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        ' The highspeed input, return channel, output and board-to-board muxes all hide both the
        ' expand button and the invert button. WriteHighSpeedParam reads only their selected
        ' index, through f_sMuxSelectedIndexAsHexValue, and never reads pbInvertedOutput.
        HighspeedInputMuxControl1.pbchk_ExpandControl = False
        HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl1.psControlName = "Highspeed Input A"
        HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl2.pbchk_ExpandControl = False
        HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl2.psControlName = "Highspeed Input B"
        HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl3.pbchk_ExpandControl = False
        HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl3.psControlName = "Highspeed Input C"
        HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl4.pbchk_ExpandControl = False
        HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl4.psControlName = "Highspeed Input D"

        'HighspeedReturnChannel mux value list init
        HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        ' The captions "ADC MUX A" and "ADC MUX B" are reused by three pairs of controls: return
        ' channel, slave to master ADC, and master to slave ADC. The caption alone therefore does
        ' not identify a control; each pair is sent in a different parameter of
        ' WriteHighSpeedParam.
        HighSpeedReturnChannelPreMuxOut1.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        HighSpeedReturnChannelPreMuxOut1.psControlName = "ADC MUX A"
        HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        HighSpeedReturnChannelPreMuxOut2.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        HighSpeedReturnChannelPreMuxOut2.psControlName = "ADC MUX B"

        HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl1.pbchk_ExpandControl = False
        HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        ' The output captions name USI 1, 2, 5 and 6, while the controls are numbered 1 to 4. So
        ' control 3 is "USI 5" and control 4 is "USI 6".
        HighspeedOutputMuxControl1.psControlName = "Highspeed Out USI 1"
        HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl2.pbchk_ExpandControl = False
        HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl2.psControlName = "Highspeed Out USI 2"
        HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl3.pbchk_ExpandControl = False
        HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl3.psControlName = "Highspeed Out USI 5"
        HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl4.pbchk_ExpandControl = False
        HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl4.psControlName = "Highspeed Out USI 6"


        BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl1.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCSlaveToMasterMuxControl1.psControlName = "ADC MUX A"
        BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl2.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCSlaveToMasterMuxControl2.psControlName = "ADC MUX B"

        ' The slave to master and master to slave board-to-board muxes use the same four captions,
        ' in the same control order: high word and low word for USI 5, then for USI 6. As a
        ' result, FSP115 and FSP116 are built with the same layout.
        BtB_SlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl1.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_SlaveToMasterMuxControl1.psControlName = "BtB Highword USI 5"
        BtB_SlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl2.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_SlaveToMasterMuxControl2.psControlName = "BtB Lowword USI 5"
        BtB_SlaveToMasterMuxControl3.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl3.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl3.pbInvertedOutputCheckBoxVisible = False
        BtB_SlaveToMasterMuxControl3.psControlName = "BtB Highword USI 6"
        BtB_SlaveToMasterMuxControl4.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl4.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl4.pbInvertedOutputCheckBoxVisible = False
        BtB_SlaveToMasterMuxControl4.psControlName = "BtB Lowword USI 6"

        BtB_ADCMasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        BtB_ADCMasterToSlaveMuxControl1.pbchk_ExpandControl = False
        BtB_ADCMasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCMasterToSlaveMuxControl1.psControlName = "ADC MUX A"
        BtB_ADCMasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        BtB_ADCMasterToSlaveMuxControl2.pbchk_ExpandControl = False
        BtB_ADCMasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCMasterToSlaveMuxControl2.psControlName = "ADC MUX B"

        BtB_MasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl1.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl1.psControlName = "BtB Highword USI 5"
        BtB_MasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl2.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl2.psControlName = "BtB Lowword USI 5"
        BtB_MasterToSlaveMuxControl3.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl3.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl3.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl3.psControlName = "BtB Highword USI 6"
        BtB_MasterToSlaveMuxControl4.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl4.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl4.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl4.psControlName = "BtB Lowword USI 6"

        'SignCompInput mux
        mux_SignCompInput1.pbExpandControlButtonVisible = True
        ' Unlike the highspeed muxes, the sign comparison input muxes keep both the expand button
        ' and the invert button visible.
        mux_SignCompInput1.pbchk_ExpandControl = False
        mux_SignCompInput1.pbInvertedOutputCheckBoxVisible = True
        mux_SignCompInput1.psControlName = "Input 1"
        mux_SignCompInput2.pbExpandControlButtonVisible = True
        mux_SignCompInput2.pbchk_ExpandControl = False
        mux_SignCompInput2.pbInvertedOutputCheckBoxVisible = True
        mux_SignCompInput2.psControlName = "Input 2"

        DeltaMult_SignComp.pbchk_ExpandControl = False
        compCtrl_SignalsCompatator.pbchk_ExpandControl = False
    End Sub


    ''' <summary>
    ''' Sends three interlock bit numbers in one FSP064 string: main contactor first, then PSS, then
    ''' external controller lock. Each value passes through CheckSmallerZero and is converted by
    ''' LongToHexString with a digit count of 2. Reordering the three pieces changes which
    ''' selector's value lands in which position of the string.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", _
                                LongToHexString(CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                LongToHexString(CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                LongToHexString(CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Builds three values from the interlock list in a single pass over indices 0 to 39, then
    ''' sends all three together in FSP011_ModuleInterlocksMask_n.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' All three accumulators start at zero and only grow by the GenerateBitValue result for
        ' each index. Each one therefore ends as the sum of its 40 per-index contributions.
        Dim lUnmaskedFaultsForPSS As Long = 0
        Dim lUnmaskedFaultsForContactor As Long = 0
        Dim lControllerLockFaultsIsConditionallyEnabled As Long = 0
        For iIndex As Integer = 0 To 39
            ' The index must be set before ReadInterlockDataFromInterlockList is called, so that
            ' the flags read on the following lines belong to entry iIndex. The -1 argument is
            ' passed unchanged on every pass.
            InterlocklistControl.piInterlockBitIndex = iIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' the pbCapturePendingInterlock and pbCaptureMemorizedInterlock of the interlock list control
            ' is connected inside, to the control of each interlock, if the instance of the interlocklist is intended to be used within a module.
            '-> e.g. pbInterlockSignalCapturing in this case --> At least in this case, the read directly the
            ' values instead of accessing the control's values, as the control value may be influenced by the read interlock data process.
            lUnmaskedFaultsForPSS = lUnmaskedFaultsForPSS + GenerateBitValue(iIndex, Not (InterlocklistControl.pbCapturePendingInterlock))
            ' The PSS value is built from the negated pending-capture flag and the contactor value
            ' from the negated memorized-capture flag. The conditional-enable value, on the next
            ' line, uses its flag as read, without negation.
            lUnmaskedFaultsForContactor = lUnmaskedFaultsForContactor + GenerateBitValue(iIndex, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
            lControllerLockFaultsIsConditionallyEnabled = lControllerLockFaultsIsConditionallyEnabled + GenerateBitValue(iIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next
        ' The three values are sent in the order conditional enable, contactor, PSS, each
        ' converted with a digit count of 10. Swapping the pieces would move the values between
        ' positions in the parameter string.
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                                LongToHexString(lControllerLockFaultsIsConditionallyEnabled, 10) & _
                                LongToHexString(lUnmaskedFaultsForContactor, 10) & _
                                LongToHexString(lUnmaskedFaultsForPSS, 10))
    End Sub


#Region "Specific SCMIII event handlers"

    ''' <summary>
    ''' Write all parameters of the SCMIII into RAM
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_WriteParametersIntoRAM_Click() Handles btn_WriteParametersIntoRAM.Click
        ' All parameters are sent by calling SendModuleParameters with False; this handler adds no
        ' checks of its own.
        SendModuleParameters(False)
    End Sub


    ''' <summary>
    ''' Shows the check box state in two places: on the box itself, and on the matching item of the
    ''' main form's direct access tool strip.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        Dim csTooltiptext As String
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add SCMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add SCMIII configuration to parameters"
        End If
        'Search all menu statusstrip items which incorporate the same Usi and Module number and changes the Backcolor and the Tooltiptext
        Dim Strip As ToolStripItem
        ' Every item whose name does not contain "Seperator" must be named as a number, a space,
        ' then a one-digit module number. For a name starting "5 3", the USI part formats as "05"
        ' and matches USI 5, and the single character after the space must equal the module
        ' number. Because only one character is read, module numbers above 9 never match. A name
        ' that does not start this way makes the conversion throw.
        For Each Strip In frm_Main.ToolStripForModuleDirectAccess.Items
            If InStr(Strip.Name, "Seperator") = 0 Then
                If Format(Convert.ToInt32(Microsoft.VisualBasic.Left(Strip.Name, InStr(Strip.Name, " ") - 1)), "00") = Format(strctModulePosition.iUSINr, "00") And Convert.ToInt32(Mid(Strip.Name, InStr(Strip.Name, " ") + 1, 1)) = strctModulePosition.iModuleNr Then
                    ' Keeps the old tooltip from just after its first carriage return. For "Old
                    ' line" & CRLF & "Details", InStr returns 9 and Right keeps 17 - 9 = 8
                    ' characters, the line feed plus "Details", so the new sentence replaces only
                    ' the first line. If there is no CRLF, InStr returns 0 and the whole old
                    ' tooltip is kept after the new sentence.
                    csTooltiptext = Microsoft.VisualBasic.Right(Strip.ToolTipText, Len(Strip.ToolTipText) - InStr(Strip.ToolTipText, Chr(13) & Chr(10)))
                    ' The strip item turns coral when unchecked, while the check box itself turns
                    ' yellow in the same state.
                    If Me.chk_AddConfigurationToParameters.Checked = True Then
                        Strip.BackColor = ProjectWideConstants.cColorLightGreen
                        Strip.ToolTipText = "Module configuration is added to the parameters." & csTooltiptext
                    Else
                        Strip.BackColor = ProjectWideConstants.cColorLightCoral
                        Strip.ToolTipText = "Module configuration is NOT added to the parameters." & csTooltiptext
                    End If
                End If
            End If
        Next Strip
    End Sub


    ''' <summary>
    ''' Ensures that the value of the textbox is formatted when the focus leaves the textbox , if the value is outside the limits, reformat the value
    ''' </summary>
    ''' <param name="sender">the textobx </param>
    ''' <param name="e">the eventargs</param>
    Private Sub WaitTime1Value_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_BlockingTimeForReclosing.Leave, tbo_BlockingTimeBeforeControllerEnables.Leave, tbo_ChargingTimeForTheCapacitorBank.Leave, tbo_WaitTime2Value.Leave
        ' Four time text boxes share this handler, with limits 0 to 15 and format "0". The return
        ' value of CheckAndFormatValue replaces the text on every Leave, so whatever it returns
        ' for out-of-range input is what stays in the box.
        Const dMaxValue As Double = 15
        Const dMinValue As Double = 0
        Dim tbo_this As TextBox
        tbo_this = CType(sender, TextBox)
        tbo_this.Text = CheckAndFormatValue(tbo_this.Text, dMaxValue, dMinValue, "The Time must not", "Sec.", "0", "Value check failed", False)
    End Sub


#End Region


#Region "Specific FSP002 events handlers"

    ' Source Threephase Sync
    Private Sub SourceThreePhaseSync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_SourceThreePhaseSync.CheckedChanged

        ' Checked means internal sync, shown in coral; unchecked means external sync, shown in
        ' green. InitAllControls starts the box in the external state.
        If chk_SourceThreePhaseSync.Checked = True Then
            chk_SourceThreePhaseSync.BackColor = ProjectWideConstants.cColorLightCoral
            chk_SourceThreePhaseSync.Text = "Internal Three-Phase-Sync"
        Else
            chk_SourceThreePhaseSync.BackColor = ProjectWideConstants.cColorLightGreen
            chk_SourceThreePhaseSync.Text = "External Three-Phase-Sync"
        End If
    End Sub

#End Region


#Region "Specific FSP053 event handlers"

    ' Board based defined state of D14 (Reset or TriplineOK signal of ext.board)
    Private Sub ExtBoardD14Mode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ExtBoardD14Mode.CheckedChanged

        ' Checked defines D14 as RESET, shown in yellow; unchecked defines it as TriplineOK, shown
        ' in green.
        If chk_ExtBoardD14Mode.Checked = True Then
            chk_ExtBoardD14Mode.BackColor = ProjectWideConstants.cColorLightYellow
            chk_ExtBoardD14Mode.Text = "Ext.Board D14 defined as RESET"
        Else
            chk_ExtBoardD14Mode.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ExtBoardD14Mode.Text = "Ext.Board D14 defined as TriplineOK"
        End If
    End Sub

#End Region


#Region "Specific FSP051 Events"

    ''' <summary>
    ''' Works on sender rather than on the named box, so the same code serves any check box attached
    ''' to this handler.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim tchk_this As CheckBox
        tchk_this = CType(sender, CheckBox)
        If tchk_this.Checked = True Then
            tchk_this.BackColor = ProjectWideConstants.cColorLightGreen
            tchk_this.Text = "Live View Enabled"
        Else
            tchk_this.BackColor = ProjectWideConstants.cColorLightCoral
            tchk_this.Text = "Live View Disabled"
        End If
    End Sub


#End Region

#Region "Specific FSP234 Events"

    Private Sub btn_StartUSIRescan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StartUSIRescan.Click
        ' Only a Yes answer queues the FSP234_SW_MDS write; any other dialog result sends nothing.
        If ShowMsg("Do you really want to rescan the USI ports?", ShowMsgButtons.YesNo, "Start rescan", ShowMsgImage.msgQuestion) = DialogResult.Yes Then
            WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP234_SW_MDS", "")
        End If
    End Sub

#End Region

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        ' Hands this form's Name to ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup. Only the
        ' USI2 button is wired to this handler.
        ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Queues four multiplexer parameters in a fixed sequence. In each string the highest-numbered
    ''' main mux comes first and control 1 last, and any ADC or pre-mux values are appended after
    ''' the four main muxes. Control 1 of each appended pair therefore ends up as the rightmost
    ''' part.
    ''' </summary>
    Private Sub WriteHighSpeedParam()
        'FSP114_Highspeed_SourceSelectionMultiplexer "9ABCDEF"
        'FSP113_Backchannel_SourceSelectionMultiplexer "62710"
        'FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer "00019"
        'FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer "00019"

        'Highspeed input
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP114_Highspeed_SourceSelectionMultiplexer", _
                                HighspeedInputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                HighspeedInputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                HighspeedInputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                HighspeedInputMuxControl1.f_sMuxSelectedIndexAsHexValue)

        ' The back channel string puts the four output muxes first, then return channel pre-mux B,
        ' then pre-mux A: six parts in all.
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_Backchannel_SourceSelectionMultiplexer", _
                                HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue & _
                                HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue)


        'Write BTB configuration
        'WR 05 05 FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer "00012"
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer", _
                                BtB_SlaveToMasterMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                BtB_SlaveToMasterMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                BtB_SlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                BtB_SlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                BtB_ADCSlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                BtB_ADCSlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue)

        'WR 05 05 FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer "12345"
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer", _
                                BtB_MasterToSlaveMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                BtB_MasterToSlaveMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                BtB_MasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                BtB_MasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                BtB_ADCMasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                BtB_ADCMasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Sends only the four highspeed and board-to-board multiplexer parameters, through
    ''' WriteHighSpeedParam.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

#Region "Event handler for the module commands buttons"

    Private Sub PrepareForReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PrepareForReset.Click
        ' The Yes/No dialog guards the reset preparation. The write itself is in
        ' frm_SCMIIIPortA_7_3_ExecutePrepareForReset, which asks nothing.
        If ShowMsg("Are you sure you want to prepare the module for Reset", ShowMessage.ShowMsgButtons.YesNo, "Prepare for reset", ShowMessage.ShowMsgImage.msgQuestion) = System.Windows.Forms.DialogResult.Yes Then
            frm_SCMIIIPortA_7_3_ExecutePrepareForReset()
        End If
    End Sub

    Private Sub frm_SCMIIIPortA_7_3_ExecutePrepareForReset()
        ' Queues FSP010_ModuleCommands_Slave with the fixed data "5000", with no confirmation of
        ' its own. Callers must ask the user first, as PrepareForReset_Click does.
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP010_ModuleCommands_Slave", "5000")
    End Sub

#End Region

#Region "Event handler for the DAC gain and offset value textboxes"

    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        Dim sObjectTextFromName As String
        Dim tbo_this As TextBox
        tbo_this = CType(sender, TextBox)
        ' Drops the first four characters of the control name, so "tbo_DACGain_3" becomes
        ' "DACGain_3". That text appears both in the message "The DACGain_3 value must not" and in
        ' the title "DAC DACGain_3".
        sObjectTextFromName = Microsoft.VisualBasic.Right(tbo_this.Name, Len(tbo_this.Name) - 4)
        ' Checking is skipped until bFormCompletelyLoaded is True, so focus changes while the form
        ' is still loading leave the text unchanged. The limits come from dMaxDACGainValue and
        ' dMinDACGainValue, and the format is "0.0000".
        If bFormCompletelyLoaded = True Then tbo_this.Text = CheckAndFormatValue(tbo_this.Text, dMaxDACGainValue, dMinDACGainValue, "The " & sObjectTextFromName & " value must not", "", "0.0000", "DAC " & sObjectTextFromName, False)
    End Sub

    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        Dim sObjectTextFromName As String
        Dim tbo_this As TextBox
        tbo_this = CType(sender, TextBox)
        sObjectTextFromName = Microsoft.VisualBasic.Right(tbo_this.Name, Len(tbo_this.Name) - 4)
        ' Works the same way as the gain handler, but with the offset limits dMaxDACOffsetValue
        ' and dMinDACOffsetValue. Text left before the form has finished loading stays exactly as
        ' typed.
        If bFormCompletelyLoaded = True Then tbo_this.Text = CheckAndFormatValue(tbo_this.Text, dMaxDACOffsetValue, dMinDACOffsetValue, "The " & sObjectTextFromName & " value must not", "", "0.0000", "DAC " & sObjectTextFromName, False)
    End Sub

#End Region

    Private Sub WriteDAC_Settings()
        Dim lInvertedBits As Long = 0
        ' Each DAC's invert flag is passed with its own position, 0 for DAC1 up to 3 for DAC4. The
        ' four results are added into one value, which is sent first with a digit count of 2.
        lInvertedBits = GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lInvertedBits = lInvertedBits + GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lInvertedBits = lInvertedBits + GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lInvertedBits = lInvertedBits + GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' After the invert field, the selected sources follow in the order DAC4, DAC3, DAC2, DAC1,
        ' matching the descending order used in WriteHighSpeedParam.
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_DACxSourceSelectionMultiplexer", _
                                    LongToHexString(lInvertedBits, 2) & _
                                    MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                    MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                    MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                    MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        ' For each DAC from 4 down to 1, the gain is multiplied by 4194304, rounded by CLng and
        ' converted with a digit count of 6. For example, 1.5 gives 6291456 and 0.25 gives
        ' 1048576. CLng rounds an exact half to the even neighbour. Each gain is followed by its
        ' offset, converted by DoubleToHexString with bounds 11.0 and -11.0 and a digit count of
        ' 6.
        WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_DACGain_Offset", _
                        LongToHexString(CLng(StringToDouble(tbo_DACGain_4.Text) * 4194304.0), 6) & _
                        DoubleToHexString(StringToDouble(tbo_DACOffset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                        LongToHexString(CLng(StringToDouble(tbo_DACGain_3.Text) * 4194304.0), 6) & _
                        DoubleToHexString(StringToDouble(tbo_DACOffset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                        LongToHexString(CLng(StringToDouble(tbo_DACGain_2.Text) * 4194304.0), 6) & _
                        DoubleToHexString(StringToDouble(tbo_DACOffset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                        LongToHexString(CLng(StringToDouble(tbo_DACGain_1.Text) * 4194304.0), 6) & _
                        DoubleToHexString(StringToDouble(tbo_DACOffset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

End Class
End Namespace
