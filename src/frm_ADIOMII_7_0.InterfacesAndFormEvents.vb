' Exposes the module's interlock states, module name and a configuration flag through interfaces,
' and sends the user's settings for the module to the device. Requests go through
' mod_Events_WriteIntoUSBSendBuffer as an "RD" or "WR" command, a USI and module number, an FSP
' name and a hex payload. Most sends here take their address from strctModulePosition, which the
' Load handler fills by decoding the form's name, so sends depend on Load having decoded a valid
' name. Load also initialises the controls and sub-controls and registers handlers, and Shown
' finishes the sub-controls' setup before bFormCompletelyLoaded is set.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading

Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration

#Region "Interlock related subs"
    ''' <summary>
    ''' Builds one descriptive string for each of the 32 interlock bits that is currently pending or
    ''' memorized. A read of FSP004 is queued first, and then each bit's data is taken from whatever
    ''' InterlocklistControl holds at that moment.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            ' Stays empty, and is returned empty, when no interlock is pending or memorized.
            Dim m_lst_Foundinterlocks As New List(Of String)()

            ' Get the state of the interlocks.
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            ' For each interlock:
            For iLoopcount As Integer = 0 To 31
                ' Loads bit iLoopcount into the control's current-interlock properties, which the
                ' lines below then read.
                Call InterlocklistControl.ReadInterlockDataFromInterlockList(iLoopcount)

                ' The flags are negative ("not pending", "not memorized"), so a False value means
                ' the interlock is active. Either one being False adds the entry.
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then
                    ' Example: bit 3 on USI 1, module 5, type 12, pending but not memorized gives
                    ' "Interlock003USI01Module05Type012Pending0Memorized1Name…". Convert.ToInt32
                    ' turns True into 1, and Math.Abs keeps the digit non-negative.
                    m_lst_Foundinterlocks.Add( _
                        "Interlock" & iLoopcount.ToString("000") & _
                        "USI" & strctModulePosition.iUSINr.ToString("00") & _
                        "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                        "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                        "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                        "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                        "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next

            ' A new list is built on each Get, so callers never share it with the form.
            Return m_lst_Foundinterlocks

        End Get
    End Property

    ''' <summary>
    ''' Reads one bit straight from the interlock list without queuing a read first. True means the
    ''' interlock is not pending.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Same as InterlockNotPending but for the memorized flag. True means the interlock is not
    ''' memorized.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function


    ''' <summary>
    '''  Read the text for each interlock from the InterlocklistControl into the list
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            ' Holds the display name of every interlock bit, including inactive ones.
            Dim lst_InterlockTexts As New List(Of String)()

            ' Always yields exactly 32 entries, so a list index equals the interlock bit number.
            For iLoopcount As Integer = 0 To 31
                lst_InterlockTexts.Add( _
                    InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iLoopcount))
            Next

            Return lst_InterlockTexts

        End Get
    End Property

#End Region

#Region "Form Properties"
    ''' <summary>
    ''' Returns the text box content as currently typed; nothing is validated.
    ''' </summary>
    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    ''' <summary>
    ''' Reports whether the user wants the configuration appended to the parameters. Load checks
    ''' this box by default.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property
#End Region

#Region "Subs for sending user settings to module"
    ''' <summary>
    ''' Queues the full set of write requests that carry the form's settings to the module, in a
    ''' fixed sequence of FSP blocks. Each block's payload is built from the matching user controls
    ''' at call time.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim FSPLong As Long = 0
        Dim FSPHex As String = ""

        ' A charging time that converts to zero or less triggers a Yes/No prompt. The default
        ' button is No.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMessage.ShowMessage.ShowMsg( _
               "No charging time is defined for the capacitor bank. " & _
               "The power supply can not be switched on.", _
               "Should a standard charging time of 5 seconds be entered?", _
               ShowMessage.ShowMsgImage.InformationIcon, _
               ShowMessage.ShowMsgButtons.YesNo, _
               ShowMessage.ShowMsgDefaultButton.Button2, _
               "No charging time is defined", _
               "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' Yes stores 5 in the text box before FSP066 is built below, so the 5 is sent.
                ' With No, the non-positive value is sent unchanged.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        ' The interlock mask and average-determination blocks are queued before the multiplexer
        ' selection (FSP064).
        WriteFSP011_InterlockMasksConfiguration()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_AverageDetermination", mod_Convert_LongToHexString(UserControl_ADCCalibration.ADCConfiguration_SetGet_AverageDeterminationInfo, 2))

        WriteFSP064_InterlockSelectMUX()

        ' FSP066 is four 2-digit fields concatenated in this order: reclosing blocking time,
        ' blocking time before the controller enables, a fixed zero, and the capacitor charging
        ' time.
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ValCounter", _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
            mod_Convert_LongToHexString(Convert.ToInt32(0), 2) & _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2) _
        )

        'FSP070_Controller_1_InputSourceSelectionMultiplexer
        FSPLong = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        ' The inverted-output flags become bit 0 (set value mux) and bit 1 (actual value mux) of
        ' one value, which forms the first field of the payload.
        FSPLong += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        ' The payload order is the flags, then the actual-value mux index, then the set-value mux
        ' index. This is the reverse of the bit order above.
        mod_Events_WriteIntoUSBSendBuffer( _
                                "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
                                mod_Convert_LongToHexString(FSPLong, 2) & _
                                MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & _
                                MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue _
                            )

        'FSP071_Controller1_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", _
            DifferenceMultiplierControl1.f_sMultiplierAsHexValue())

        'FSP072_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", _
            PiControllerControl1.f_sPI_ControllerSettings())

        'FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", _
            PiControllerControl1.f_sPI_ControllerUoLimits())

        'FSP074_Controller1_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", _
            PiControllerControl1.f_sI_DisableComparatorThresholds() & PiControllerControl1.f_sP2_EnableComparatorThresholds)


        'FSP077_Controller1_AdderSourceSelectionMultiplexer
        FSPLong = mod_Functions_GenerateBitValue(0, MuxControlAdder1.pbInvertedOutput)
        ' Adder1 supplies bit 0 and Adder2 supplies bit 1, following the same pattern as the
        ' controller input multiplexers.
        FSPLong += mod_Functions_GenerateBitValue(1, MuxControlAdder2.pbInvertedOutput)
        ' Adder2's mux index precedes Adder1's in the payload.
        mod_Events_WriteIntoUSBSendBuffer( _
                                "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", _
                                mod_Convert_LongToHexString(FSPLong, 2) & _
                                MuxControlAdder2.f_sMuxSelectedIndexAsHexValue & _
                                MuxControlAdder1.f_sMuxSelectedIndexAsHexValue _
                            )

        'FSP078_Controller1_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", _
            AdderControl1.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP080_Controller_2_InputSourceSelectionMultiplexer
        FSPLong = mod_Functions_GenerateBitValue(0, MuxControlSetValue2.pbInvertedOutput)
        ' Controller 2 repeats the controller 1 layout: set-value inversion in bit 0, actual-value
        ' inversion in bit 1.
        FSPLong += mod_Functions_GenerateBitValue(1, MuxControlActualValue2.pbInvertedOutput)
        ' The payload order again puts the actual value before the set value.
        mod_Events_WriteIntoUSBSendBuffer( _
                                "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
                                mod_Convert_LongToHexString(FSPLong, 2) & _
                                MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & _
                                MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue _
                            )

        'FSP081_Controller2_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", _
            DifferenceMultiplierControl2.f_sMultiplierAsHexValue())

        'FSP082_Controller2_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
            PiControllerControl2.f_sPI_ControllerSettings())

        'FSP083_Controller2_Limits
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
            PiControllerControl2.f_sPI_ControllerUoLimits())

        'FSP084_Controller2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
            PiControllerControl2.f_sI_DisableComparatorThresholds() & PiControllerControl2.f_sP2_EnableComparatorThresholds)

        '---------------------------------------------------------------------------------------------------------------------
        'Send the IC configuration with and without independent operation
        chk_ICJXRunsIndependently.Checked = False
        ' SetICHausConfiguration is sent three times, with independent operation off, on, and off
        ' again, so that both variants reach the module. The checkbox ends unchecked. Each change
        ' of Checked also raises CheckedChanged.
        SetICHausConfiguration()
        chk_ICJXRunsIndependently.Checked = True
        SetICHausConfiguration()
        chk_ICJXRunsIndependently.Checked = False
        SetICHausConfiguration()

        'FSP096 - 103
        Call btn_WriteDACConfigurationIntoModuleRAM_Click()

        'FSP109 to 114
        PwmControl1.ps_CalcPLLValues()
        'FSP110_PWM_Config
        'Select the appropriate multipexer
        FSPHex = PwmControl1.f_sPWM_Config_23to0
        ' The FSP110 payload is built from right to left: the PWM config bits, prefixed by the mux
        ' index, then prefixed by a one-digit inversion flag.
        FSPHex = MuxControlPWM.f_sMuxSelectedIndexAsHexValue & FSPHex
        FSPHex = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, MuxControlPWM.pbInvertedOutput), 1) & FSPHex

        mod_Events_WriteIntoUSBSendBuffer( _
                            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", _
                            FSPHex)

        'FSP111_PWMLimits
        mod_Events_WriteIntoUSBSendBuffer( _
                        "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", _
                        PwmControl1.f_sPWMLimits())

        'FSP112_PWMInhibitValue
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", _
            PwmControl1.f_sPWMInhibitValue())

        ' The PLL values are recalculated again right before FSP109 is built from them.
        PwmControl1.ps_CalcPLLValues()

        'FSP109_PWM_PhaseShift_Reconf
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
            PwmControl1.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ' FSP109 is queued twice: first with a "00" flag byte, then with the real flags. The flags
        ' are bit 0 for high precision mode plus &H10 always. Example: high precision on gives 1 +
        ' &H10 = &H11; off gives &H10.
        FSPLong = 0
        If PwmControl1.pbHighPresicionModeActive = True Then
            FSPLong += 1
        End If
        FSPLong += &H10
        mod_Events_WriteIntoUSBSendBuffer( _
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
            PwmControl1.f_sPWM_PLLPhaseShift_ReConfig & _
            mod_Convert_LongToHexString(FSPLong, 2))

        '------------------------------------------------------------------------------------------------------------------------
        WriteUSIHighSpeedReturnChannelConfiguration()
        'Write the generic ADCs comparator thresholds
        WriteFSP121_Generic_ADCs_ComparatorThresholds()

    End Sub

#End Region

#Region "Actions when changing the values"
    ''' <summary>
    ''' Passes the ADC calibration control's own requests unchanged into the same send buffer, so
    ''' they share this form's USB queue.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub
#End Region


#Region "Common event handlers"

    ''' <summary>
    ''' Decodes the module address from the form name, fills every control with start values, wires
    ''' the sub-controls and handlers, and finally starts the 500 ms timer.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Save USI and module number into structure
        If Me.Name.Contains("USI No.:") Then
            ' The name must contain "USI No.:" and "Module No.:", each followed by two digits. For
            ' example, "…USI No.:03 Module No.:12" gives USI 3 and module 12. Two characters that
            ' are not digits make Convert.ToInt32 throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring( _
                    Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring( _
                    Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' no USI and module number found
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADIOMII]", ShowMessage.ShowMsgImage.WarningIcon)
        End If

        'Preload all controls with sensefull start values (delete or add in the sub-procedure)
        InitAllControls()

        'Initialize the interlock control
        InitInterlockListControl()

        ' In any case, at start up the Mux must be handled, so fake a click event
        chk_UseMultiplexer_CheckedChanged()
        ' The handlers are called directly so that the dependent controls match the checkboxes'
        ' initial state, since no CheckedChanged has fired yet.
        chk_ICJXRunsIndependently_CheckedChanged()

        'Set the title of the form
        Me.Text = Me.Name

        ' Each live-view handler receives its checkbox as sender and Nothing for the event args,
        ' so the handler must tell the boxes apart by sender and must not use e.
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_ICJXLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_ControllerLiveView, Nothing)

        ' Defaults the "add configuration to parameters" option to on;
        ' pbchk_AddConfigurationToParameters reports this box.
        chk_AddConfigurationToParameters.Checked = True

        ' The ADC calibration control builds its own requests from this address and these FSP
        ' names. Those requests return through
        ' evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer.
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"

        ' Manual calibration is switched on for this control.
        UserControl_ADCCalibration.pchk_CalibrateManually = True 'Also set to true for the regulation board

        ' The function generator receives the same parent address plus the FSP name it writes to.
        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        ' Clearing before adding leaves exactly two entries in each list, so their indexes are 0
        ' and 1 in the order added.
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Clear()
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Add("Pulse mode")
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Add("Ramp mode")

        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Clear()
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Add("None (free running)")
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Add("User Button")

        '******************************************************************************************************
        'Init some user entries which are not configurable in the standart version

        tbo_ChargingTimeForTheCapacitorBank.Text = 2

        ' Each box is set to False and then True so that Checked really changes and CheckedChanged
        ' fires, even if a box already started checked. Assigning an unchanged value raises no
        ' event.
        chk_ICJXIOModeNibble0.Checked = False
        chk_ICJXIOModeNibble1.Checked = False
        chk_ICJXIOModeNibble2.Checked = False
        chk_ICJXIOModeNibble3.Checked = False

        chk_ICJXIOModeNibble0.Checked = True
        chk_ICJXIOModeNibble1.Checked = True
        chk_ICJXIOModeNibble2.Checked = True
        chk_ICJXIOModeNibble3.Checked = True


        'Fill the value textboxes. This is normally done in the shown event. But with the agilent gui, the function generator
        'is not updated, so do it manually
        'A value is sent to the module if the value in the Val textbox is different than the content of the Set textbox
        mod_Functions_InitSetValueTextBoxes(Me, "tbo_SetValue")

        '******************************************************************************************************
        mod_Functions_InitDACOffsetGainSettings(Me)

        ' TextChanged is raised by hand so that whatever depends on the module name runs once with
        ' the initial text.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Add all handlers
        AddHandlers()

        'Spawn a timer to check if the read FGP can be removed
        Timer500ms.Enabled = True

    End Sub

    ''' <summary>
    ''' Subscribes to the module-level forwarding of read FSP data, plus the common handlers shared
    ''' with the related forms via _handler.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' add the handlers common for the CPC/IMD/ADIO form
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub


    ''' <summary>
    ''' Must detach the same method and the same _handler that AddHandlers attached. Otherwise the
    ''' module-level event keeps calling this form.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' remove the handlers common for the CPC/IMD/ADIO form
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Runs after Load. The sub-controls' Shown routines need the form to be visible.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Put here only actions which need to be done in the shown event and caused by the gui design!!!!!
        'DON NOT SPAWN TASKS IN THE SHOWN EVENT!!!!!
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        ' Set last, so that the flag is only True once both sub-controls have finished their Shown
        ' setup.
        bFormCompletelyLoaded = True

    End Sub

#End Region

End Class
End Namespace
