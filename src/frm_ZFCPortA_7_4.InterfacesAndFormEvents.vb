' Provides the interface members that other code uses to read this module's interlock state, its
' name and its options, and to send the module configuration. It also handles the form's load,
' show, close and live-view events. The USI and module numbers in strctModulePosition are parsed
' from the form name during Load. Every FSP write and read afterwards is addressed with them, so
' Load must run before any interface member is used. SendModuleParameters queues a fixed sequence
' of FSP writes through mod_Events_WriteIntoUSBSendBuffer, taking each payload from a child
' control. Closing by the user only minimises the form unless a global flag asks for a real close,
' and only a real close removes the event handlers added at Load.
Imports ACU_Controls
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Interlock detection"
    ''' <summary>
    ''' Builds one descriptive string for each interlock that is currently pending or memorized. A
    ''' read request for FSP004 is queued first, but the loop does not wait for a reply. It reads
    ''' whatever InterlocklistControl holds at the moment of the call.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim plst_Return As New List(Of String)

            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            ' Indices run from 0 to ciNumberOfModuleInterlocks - 1. Each index is loaded into
            ' InterlocklistControl before its flags and name are read, so the properties used
            ' below always refer to interlock i.
            For i = 0 To ciNumberOfModuleInterlocks - 1
                InterlocklistControl.ReadInterlockDataFromInterlockList(i)
                ' An interlock is reported if either flag is False, meaning it is pending,
                ' memorized or both.
                If InterlocklistControl.pbInterlockNotPending = False Or _
                    InterlocklistControl.pbInterlockNotMemorized = False Then
                    ' The Pending and Memorized digits encode the "Not" flags, so 0 means pending
                    ' or memorized and 1 means not. Convert.ToInt32 turns True into 1, and
                    ' Math.Abs keeps the digit non-negative. Example: interlock 5, USI 3, module
                    ' 12, type 7, pending but not memorized gives
                    ' "Interlock005USI03Module12Type007Pending0Memorized1Name" followed by the
                    ' display name.
                    plst_Return.Add("Interlock" + _
                                         i.ToString("000") + _
                                         "USI" + _
                                         strctModulePosition.iUSINr.ToString("00") + _
                                         "Module" + _
                                         strctModulePosition.iModuleNr.ToString("00") + _
                                         "Type" + _
                                         InterlocklistControl.piInterlockType.ToString("000") + _
                                         "Pending" + _
                                         Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") + _
                                         "Memorized" + _
                                         Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") + _
                                         "Name" + _
                                         InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next
            ' Returns an empty list when no interlock is pending or memorized.
            Return plst_Return
        End Get
    End Property

    ''' <summary>
    ''' Answers for a single interlock bit by asking the interlock list directly, without queuing a
    ''' new read.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Same as InterlockNotPending, but for the memorized flag of a single interlock bit.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Returns the display name of every interlock in index order, active or not. Position i in the
    ''' list therefore matches interlock bit i.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim plst_Return As New List(Of String)

            For i = 0 To ciNumberOfModuleInterlocks - 1
                plst_Return.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(i))
            Next

            Return plst_Return
        End Get
    End Property
#End Region

#Region "Boolean Parameters"
    ''' <summary>
    ''' Returns the module name exactly as typed in tbo_ModuleName, with no trimming.
    ''' </summary>
    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    ''' <summary>
    ''' Reports the checkbox state, which Load sets to True by default.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean _
                                                             Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property
    ''' <summary>
    ''' Queues the module configuration as a fixed sequence of FSP writes, all addressed with
    ''' strctModulePosition. The order of the calls is the order in which the writes enter the send
    ''' buffer. Payloads are concatenated hex strings, so the order of the pieces inside each
    ''' payload matters as well.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' One flag accumulator is reused for FSP074, FSP080, FSP086 and FSP093. Each register's
        ' value is built from scratch before it is sent.
        Dim plng_WriteBitValue As Long = 0

        ' The helpers called here and below write their own FSP registers from the current control
        ' settings.
        WriteFSP011_InterlockMasksConfiguration()


        WriteFSP065_ComparatorSettingsIntoModuleRAM()
        WriteFSP066_FSP067_DAC_Settings()

        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()


        WriteFSP072_Configure_ICJX_Chip()

        'FSP074
        plng_WriteBitValue = mod_Functions_GenerateBitValue(0, _
                                                            mxc_SetValue.pbInvertedOutput)
        ' Bit 0 carries the set-value mux inversion and bit 1 carries the actual-value mux
        ' inversion. The two generated values are summed into one flag word.
        plng_WriteBitValue = plng_WriteBitValue + _
                             mod_Functions_GenerateBitValue(1, _
                                                            mxc_lActualValue.pbInvertedOutput)
        ' The payload is the flag word in 2 hex digits, then the actual-value mux index, then the
        ' set-value mux index. The second mux comes before the first, so both must stay in this
        ' order.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                      strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP074_PI_ContrInSelMux", _
                                      mod_Convert_LongToHexString(plng_WriteBitValue, 2) + _
                                      mxc_lActualValue.f_sMuxSelectedIndexAsHexValue + _
                                      mxc_SetValue.f_sMuxSelectedIndexAsHexValue)

        'FSP075
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                      strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP075_Controller1_DifferenceCalculatorMultiplier", _
                                      DifferenceMultiplierControl.f_sMultiplierAsHexValue)

        'FSP076
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                              strctModulePosition.iUSINr, _
                              strctModulePosition.iModuleNr, _
                              "FSP076_PI_Controller_PI_Settings", _
                              PiControllerControl.f_sPI_ControllerSettings)

        'FSP077
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                              strctModulePosition.iUSINr, _
                              strctModulePosition.iModuleNr, _
                              "FSP077_PI_Controller_Limits", _
                              PiControllerControl.f_sPI_ControllerUoLimits)
        'FSP078
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                              strctModulePosition.iUSINr, _
                              strctModulePosition.iModuleNr, _
                              "FSP078_PI_Controller_ComparatorLimits", _
                               PiControllerControl.f_sI_DisableComparatorThresholds + PiControllerControl.f_sP2_EnableComparatorThresholds)

        'FSP080
        plng_WriteBitValue = mod_Functions_GenerateBitValue(0, _
                                                            mxc_Adder1.pbInvertedOutput)
        ' Bit 0 comes from Adder1 and bit 1 from Adder2, combined the same way as for FSP074.
        plng_WriteBitValue = plng_WriteBitValue + _
                             mod_Functions_GenerateBitValue(1, _
                                                            mxc_Adder2.pbInvertedOutput)
        ' As with FSP074, the second source (Adder2) comes before the first (Adder1) in the
        ' payload, right after the 2-digit flag word.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                      strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP080_AdderSourceSelectionMultiplexer", _
                                      mod_Convert_LongToHexString(plng_WriteBitValue, 2) + _
                                      mxc_Adder2.f_sMuxSelectedIndexAsHexValue + _
                                      mxc_Adder1.f_sMuxSelectedIndexAsHexValue)

        'FSP081
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP081_AdderLimits", _
                                           AdderControl.f_sFSPxxx_MinMaxValue_24Bits)


        ' Multi-load mode is on when at least one SPI extension module anywhere in the project is
        ' in load-switch mode. This makes the value depend on the other modules, not only on this
        ' form.
        If ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.Count > 0 Then
            bMultiLoadMainPC = True
        Else
            bMultiLoadMainPC = False
        End If

        ' Bit 0 is the IPM main converter checkbox and bit 4 is the multi-load flag just computed.
        ' Together they form the FSP086 value.
        plng_WriteBitValue = mod_Functions_GenerateBitValue(0, _
                                                            chk_MainPC_IPM.Checked)
        plng_WriteBitValue = plng_WriteBitValue + _
                             mod_Functions_GenerateBitValue(4, _
                                                            bMultiLoadMainPC)

        'FSP086
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                      strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP086_ZFC_CmdGen_Cfg", _
                                      mod_Convert_LongToHexString(plng_WriteBitValue, 2))

        'FSP087
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                      strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP087_ZFC_CmdGen_HystThrs", _
                                      ZfcCmdGenControl.f_sZFC_Comparators_Settings)

        'FSP089
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                      strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP089_ZFC_CmdGen_DelCfg", _
                                      mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_FE_DelayValue), 6) + _
                                      mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_RE_DelayValue), 6) + _
                                      mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_FE_DelayValue), 6) + _
                                      mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_RE_DelayValue), 6))


        WriteFSP091_GenericADC_AverageCfg()
        WriteFSP092_DigitalFilterSettings()


        ''''''''''    ZFC
        'FSP093
        pwmc_PWM.ps_CalcPLLValues()
        ' The PLL values are recalculated just before this. FSP093 is then written twice in
        ' sequence: first with "00" appended as the control byte, then with the control byte built
        ' below.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                       strctModulePosition.iUSINr, _
                                       strctModulePosition.iModuleNr, _
                                       "FSP093_PWM_PLLPhaseShift_Reconf", _
                                       pwmc_PWM.f_sPWM_PLLPhaseShift_ReConfig + "00")

        'FSP093 PLL Reset
        plng_WriteBitValue = 0
        ' The control byte is built arithmetically. 2^0 adds 1 when high-precision mode is active,
        ' and 2^4 always adds 16. The byte is therefore 17 with high precision and 16 without.
        If pwmc_PWM.pbHighPresicionModeActive = True Then
            plng_WriteBitValue = plng_WriteBitValue + Convert.ToInt32(2 ^ (0))
        End If
        plng_WriteBitValue = plng_WriteBitValue + Convert.ToInt32(2 ^ (4))

        ' This second FSP093 write reuses the same phase-shift reconfiguration string and appends
        ' the control byte as 2 hex digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP093_PWM_PLLPhaseShift_Reconf", _
                                          pwmc_PWM.f_sPWM_PLLPhaseShift_ReConfig + mod_Convert_LongToHexString(plng_WriteBitValue, 2))

        'FSP094
        pwmc_PWM.ps_CalcPLLValues()
        ' The PLL values are recalculated again before reading the 23..0 configuration string.
        Dim psHexValue As String = pwmc_PWM.f_sPWM_Config_23to0
        ' Four "0" characters are placed in front of the configuration string, so the upper part
        ' of the FSP094 payload is zero.
        psHexValue = "0000" + psHexValue
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP094_PWM_Config", _
                                          psHexValue)

        'FSP095
        If (pwmc_PWM.pdUoMaxValue = 0 And pwmc_PWM.pdUoMinValue = 0) Then
            ' This check runs only when both PWM limits are exactly 0. The user can accept the
            ' defaults or is told to set the limits and send again. In either branch the FSP095
            ' write below still runs with whatever limits pwmc_PWM holds at that point.
            If (ShowMsg("No PWM Limits set.", _
                        "Do you want to use the default value +/-10V?", _
                        ShowMsgImage.Question, _
                        ShowMsgButtons.YesNo, _
                        ShowMsgDefaultButton.Button1, _
                        "No PWM Limits set.", _
                        "Microsoft Sans Serif", _
                        8) = System.Windows.Forms.DialogResult.Yes) Then
                ' Answering Yes sets the maximum to 10 and the minimum to
                ' cdComparatorXnMinTreshold. These values stay in pwmc_PWM for later sends.
                pwmc_PWM.pdUoMaxValue = 10
                pwmc_PWM.pdUoMinValue = cdComparatorXnMinTreshold
            Else
                ShowMsg("Please set your own PWM limits and send the parameters again", _
                        ShowMsgImage.Information)
            End If
        End If
        ' The payload is formatted by pwmc_PWM from its current Uo limits.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                      strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP095_PWM_Limits", _
                                      pwmc_PWM.f_sPWMLimits)

        'FSP096
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                       strctModulePosition.iUSINr, _
                                       strctModulePosition.iModuleNr, _
                                       "FSP096_PWM_InhibitValue", _
                                       pwmc_PWM.f_sPWMInhibitValue)


    End Sub

#End Region

    ''' <summary>
    ''' Passes the ADC calibration control's read and write requests on to the send buffer
    ''' unchanged. The control uses the USI and module numbers it was given in Load.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, _
                                          e.iUSINr, _
                                          e.iModuleNr, _
                                          e.sFSPNr, _
                                          e.sOptFSPData)

    End Sub

#Region "Init"
    ''' <summary>
    ''' Decodes the module address from the form name, then puts the controls into a known state.
    ''' Live view is off, defaults are set, and the ADC calibration control gets its address and FSP
    ''' names. Then the initialisation helpers run, event handlers are added and the timer starts.
    ''' Handlers and timer come last, so no incoming FSP data or tick is handled before the controls
    ''' are ready.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' - - - - - - - - - - Setting the unique form identifiers - - - - - - - - - - - - 
        If Me.Name.Contains("USI No.:") Then
            ' The two characters after "USI No.:" and after "Module No.:" are read as integers.
            ' Example: a name containing "USI No.:03" and "Module No.:12" gives USI 3 and module
            ' 12. Characters that are not digits make Convert.ToInt32 throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring( _
                                                            Me.Name.IndexOf("USI No.:") + ("USI No.:").Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring( _
                                                            Me.Name.IndexOf("Module No.:") + ("Module No.:").Length, 2))

        Else
            ' The name has no "USI No.:" marker, so strctModulePosition keeps its previous values
            ' and every later FSP access uses those.
            ShowMsg("The form name decoding failed. [ZFCPortA]", _
                    ShowMsgImage.Error)

        End If

        ' The window title shows the full name, including the decoded address.
        Me.Text = Me.Name
        ' - - - - - - - - Setting the params, so that live view is disabled - - - - - - - - - - - - -
        chk_ControllerLiveView.Checked = False
        chk_DigitalComparatorsLiveView.Checked = False
        chk_EnvironmentLiveView.Checked = False

        ' CheckedChanged fires only when the value changes. If a box was already unchecked,
        ' setting it to False above raises no event, so the handler is called directly to apply
        ' the disabled colours, texts and placeholder labels.
        chk_LiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_DigitalComparatorsLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        ' This is the default that pbchk_AddConfigurationToParameters reports.
        chk_AddConfigurationToParameters.Checked = True

        ' Each averaging selection starts at its first entry.
        cbo_FieldActVal_AverageSel.SelectedIndex = 0
        cbo_I_Load_AverageSel.SelectedIndex = 0
        cbo_ExtADC_AverageSel.SelectedIndex = 0
        cbo_U_ZW_AverageSel.SelectedIndex = 0

        ' Default correction factors are 1, 2, 10 and 10 for analog inputs A to D.
        tbo_AnalogInputValueA_CorFac.Text = (1).ToString("0")
        tbo_AnalogInputValueB_CorFac.Text = (2).ToString("0")
        tbo_AnalogInputValueC_CorFac.Text = (10).ToString("0")
        tbo_AnalogInputValueD_CorFac.Text = (10).ToString("0")


        ' Switching to True and back to False raises CheckedChanged twice. The enable branch runs
        ' and then the disable branch, so the controller live view ends up disabled.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
        chk_MainPC_IPM.Checked = False

        ' A tooltip is attached to the IPM main converter checkbox, whose state becomes bit 0 of
        ' FSP086.
        ToolTip_ZFC.SetToolTip(chk_MainPC_IPM, "Click here is the main power converter is an IPM one")

        ' This must follow the name decoding, because the calibration control addresses its own
        ' FSP requests with these numbers.
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
        ' These are the FSP register names that the calibration control uses for its image and ADC
        ' calibration reads and writes.
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"

        UserControl_ADCCalibration.pchk_CalibrateManually = True

        '''''Form functionalities Initialization



        mod_Functions_InitDACOffsetGainSettings(Me)


        ' The initialisation helpers run in this order. The FSP072 chip configuration is queued at
        ' load as well as in SendModuleParameters.
        InterlockListControl_Init()
        ControllerConfiguration_Init()
        USIHighSpeed_Init()

        DACOffsetGain_Init()
        ComparatorThresholdSetValue_n_Init()
        ComparatorEnableDisable_n()
        WriteFSP072_Configure_ICJX_Chip()
        ' Sets the interlock name prefix once at load, since TextChanged may not have fired for
        ' the initial text.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        ' -------------------------------------------------------- 

        ''Enable event handlers
        AddHandlers()

        ''Enable timer
        Me.TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' Subscribes to forwarded FSP read data and to the common handlers. RemoveHandlers must undo
    ''' exactly the same pair.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Called only on a real user close. When the form is just minimised, the handlers stay
    ''' attached and keep receiving data.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' The calibration control's Shown step runs before bFormCompletelyLoaded is set, so code that
    ''' checks the flag sees the form as loaded only after that step.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        bFormCompletelyLoaded = True
    End Sub

#End Region

#Region "Common"
    '''''''''''''''''''''''''''''''''''''''''''''''''''General purpose functions

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing is acted on. The other close reasons let the form close without
        ' removing the handlers.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' Unless the global flag requests a real close, the close is cancelled and the
                ' form is minimised, so its state and subscriptions survive.
                If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so a real close applies only once. The
                ' next close minimises again unless the flag is set anew.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown

        End Select

    End Sub

    ''' <summary>
    ''' One handler serves all three live-view checkboxes and tells them apart by control name.
    ''' Checking a box turns it green. Unchecking it turns it coral and resets the labels that box
    ''' feeds to placeholders.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged, _
                                                                                                     chk_DigitalComparatorsLiveView.CheckedChanged, _
                                                                                                     chk_EnvironmentLiveView.CheckedChanged

        ' The sender must be a CheckBox. Load passes the checkboxes themselves when it calls this
        ' handler directly.
        Dim chk As CheckBox = CType(sender, CheckBox)

        If chk.Checked = True Then
            chk.BackColor = ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"

            ' Only the controller checkbox switches the child controls' live view on. The other
            ' two checkboxes change only their own colour and text when checked.
            If chk.Name = "chk_ControllerLiveView" Then
                mxc_SetValue.pbLiveViewEnabled = True
                mxc_lActualValue.pbLiveViewEnabled = True
                mxc_Adder1.pbLiveViewEnabled = True
                mxc_Adder2.pbLiveViewEnabled = True
                DifferenceMultiplierControl.pbLiveViewEnabled = True
                PiControllerControl.pbLiveViewEnabled = True

            End If

        Else
            chk.BackColor = ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"


            ' Clearing environment live view resets every environment label to "- - -" with a
            ' neutral background, so stale readings are not left on screen.
            If chk.Name = "chk_EnvironmentLiveView" Then


                ''''''''''''''''''''''Labels Environment

                '''''''''''Views
                '1--
                lbl_MainPC_Status.Text = "- - -"
                lbl_Interlocks.Text = "- - -"
                lbl_ParamCheckSum.Text = "- - -"
                lbl_USIInHighspeed.Text = "- - -"
                lbl_ControllerEnable.Text = "- - -"
                lbl_ZFC_Tripline.Text = "- - -"

                lbl_ZFCCmdGenIn_1_SetVal.Text = "- - -"
                lbl_ZFCCmdGenIn_2_ActVal.Text = "- - -"
                lbl_ZFCCmdGenIn_3_ExtActVal.Text = "- - -"

                lbl_OutputEnable.Text = "- - -"
                lbl_ThyristorFiringSignal.Text = "- - -"

                lbl_ZFC_IPM_MainPC.Text = "- - -"
                lbl_ZFC_MultiLoadSwitch.Text = "- - -"

                '2--
                lbl_MainPC_Status.BackColor = Color.FromArgb(224, 224, 224)
                lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
                lbl_ParamCheckSum.BackColor = Color.FromArgb(224, 224, 224)
                lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
                lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
                lbl_ZFC_Tripline.BackColor = Color.FromArgb(224, 224, 224)

                lbl_ZFCCmdGenIn_1_SetVal.BackColor = Color.FromArgb(224, 224, 224)
                lbl_ZFCCmdGenIn_2_ActVal.BackColor = Color.FromArgb(224, 224, 224)
                lbl_ZFCCmdGenIn_3_ExtActVal.BackColor = Color.FromArgb(224, 224, 224)

                lbl_OutputEnable.BackColor = Color.FromArgb(224, 224, 224)
                lbl_ThyristorFiringSignal.BackColor = Color.FromArgb(224, 224, 224)

                '''''''''''''''Others
                lbl_ModuleSerialNumber.Text = "- - -"
                lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
                lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
                lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
                lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"

                lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
                lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
                lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
                lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White

                lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
                lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
                lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
                lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"

                lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
                lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
                lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = Color.White
                lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = Color.White

                lbl_ComparatorInputPositive.Text = "- - -"
                lbl_ComparatorInputNegative.Text = "- - -"
                lbl_ComparatorThresholdPositive.Text = "- - -"
                lbl_ComparatorThresholdNegative.Text = "- - -"

                lbl_EnvironmentTemperatureValue.Text = "- - -"
                lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
                lbl_AnalogRegulatorTemperatureValue.Text = "- - -"

                lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                lbl_FieldActualValueADC_18b.Text = "- - -"
                lbl_AnalogInputValueA_raw.Text = "- - -"
                lbl_AnalogInputValueB_raw.Text = "- - -"
                lbl_AnalogInputValueC_raw.Text = "- - -"
                lbl_AnalogInputValueD_raw.Text = "- - -"
                lbl_AnalogInputValueA_real.Text = "- - -"
                lbl_AnalogInputValueB_real.Text = "- - -"
                lbl_AnalogInputValueC_real.Text = "- - -"
                lbl_AnalogInputValueD_real.Text = "- - -"
            End If


            ' Turns live view off in the same six child controls that the enable branch turned on.
            If chk.Name = "chk_ControllerLiveView" Then
                chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
                chk_ControllerLiveView.Text = "Live View Disabled"

                mxc_SetValue.pbLiveViewEnabled = False
                mxc_lActualValue.pbLiveViewEnabled = False
                mxc_Adder1.pbLiveViewEnabled = False
                mxc_Adder2.pbLiveViewEnabled = False
                DifferenceMultiplierControl.pbLiveViewEnabled = False
                PiControllerControl.pbLiveViewEnabled = False

            End If

            ' Clears the four positive and four negative comparator threshold readouts.
            If chk.Name = "chk_DigitalComparatorsLiveView" Then
                ''''''''''Labels Digital Comparators
                lbl_ComparatorPosThresholdCurValue1.Text = "- - -"
                lbl_ComparatorPosThresholdCurValue1.BackColor = Color.White
                lbl_ComparatorPosThresholdCurValue2.Text = "- - -"
                lbl_ComparatorPosThresholdCurValue2.BackColor = Color.White
                lbl_ComparatorPosThresholdCurValue3.Text = "- - -"
                lbl_ComparatorPosThresholdCurValue3.BackColor = Color.White
                lbl_ComparatorPosThresholdCurValue4.Text = "- - -"
                lbl_ComparatorPosThresholdCurValue4.BackColor = Color.White

                lbl_ComparatorNegThresholdCurValue1.Text = "- - -"
                lbl_ComparatorNegThresholdCurValue1.BackColor = Color.White
                lbl_ComparatorNegThresholdCurValue2.Text = "- - -"
                lbl_ComparatorNegThresholdCurValue2.BackColor = Color.White
                lbl_ComparatorNegThresholdCurValue3.Text = "- - -"
                lbl_ComparatorNegThresholdCurValue3.BackColor = Color.White
                lbl_ComparatorNegThresholdCurValue4.Text = "- - -"
                lbl_ComparatorNegThresholdCurValue4.BackColor = Color.White
            End If

        End If

        '''''Setting control position
        mxc_SetValue.chk_ExpandControl_DoWork()
        mxc_lActualValue.chk_ExpandControl_DoWork()
        mxc_Adder1.chk_ExpandControl_DoWork()
        mxc_Adder2.chk_ExpandControl_DoWork()
        DifferenceMultiplierControl.chk_ExpandControl_DoWork()
        PiControllerControl.chk_ExpandControl_DoWork()


    End Sub

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, then the USI and module numbers in hexadecimal
        ' with no padding. Example: name "ZFC", USI 10, module 3 gives "ZFC A3". Before Load
        ' decodes the address, both numbers are still at their initial values.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString + " " + _
                                        strctModulePosition.iUSINr.ToString("X0") + _
                                                     strctModulePosition.iModuleNr.ToString("X0")
    End Sub

#End Region


End Class
End Namespace
