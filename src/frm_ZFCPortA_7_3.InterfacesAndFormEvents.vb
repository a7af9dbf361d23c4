' Implements this configuration form's side of the shared form interfaces for one ZFC module:
' interlock queries, module name, the add-configuration flag and the full parameter send. Every
' hardware exchange goes through mod_Events_WriteIntoUSBSendBuffer as an RD or WR request
' addressed by strctModulePosition, which the Load handler parses out of the form's name. That
' parse must therefore happen before any send. Load then initialises the controls, sends the ICJX
' chip setup, and attaches the read-response handlers last. Closing by the user only minimises the
' form unless a global flag asks for a real close, which is also the only path that detaches those
' handlers.
Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Class Properties"
    ''' <summary>
    ''' Builds one text line for each interlock that is pending or memorized; interlocks that are
    ''' neither are left out, and a zero interlock count gives an empty list.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lsttext As New List(Of String)
            'First update InterlockList

            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            For iint As Integer = 0 To ciNumberOfModuleInterlocks - 1
                ' Loads interlock iint into the list control's current-interlock properties, which
                ' the following lines then read; the read must come before the test.
                InterlocklistControl.ReadInterlockDataFromInterlockList(iint)

                ' Or on Booleans evaluates both sides, so an interlock qualifies when either flag
                ' is False, meaning pending or memorized.
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then
                    ' The Pending and Memorized digits carry the not-pending and not-memorized
                    ' flags, so 0 means active. For example, interlock 5 on USI 2, module 3, type
                    ' 12, pending and not memorized gives
                    ' Interlock005USI02Module03Type012Pending0Memorized1 followed by the name.
                    lsttext.Add("Interlock" & iint.ToString("000") & _
                                "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iint

            Return lsttext
        End Get
    End Property

    ''' <summary>
    ''' Looks up a single interlock by bit index directly in the list control, without the fresh
    ''' read request that plst_AllCurrentlyPendingOrMemorizedInterlocks sends.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function


    ''' <summary>
    ''' Returns the displayed name of every interlock, active or not, so an entry's position in the
    ''' list equals its interlock index.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lsttext As New List(Of String)

            For iint As Integer = 0 To ciNumberOfModuleInterlocks - 1
                lsttext.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iint))
            Next iint

            Return lsttext
        End Get
    End Property
#End Region

#Region "Declarations"
#End Region

#Region "Supporting Procedures"

#Region "Send Parameters"
    ''' <summary>
    ''' Reads the text box live, so callers get whatever the user has typed at that moment.
    ''' </summary>
    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property


    ''' <summary>
    ''' Queues the module's whole configuration as a fixed sequence of WR requests, one or more per
    ''' FSP record, in the order written here; the helper calls handle the records outside the
    ''' FSP074 to FSP089 range.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim lngValue As Long

        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP065_ComparatorSettingsIntoModuleRAM()

        WriteFSP066_FSP067_DAC_Settings()

        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()

        ' The ICJX chip setup is sent here as well as at Load, and only when the module-match
        ' condition inside that routine holds.
        WriteFSP072_Configure_ICJX_Chip()

        '***********************************************
        'FSP074_PI_ContrInSelMux
        '***********************************************
        lngValue = mod_Functions_GenerateBitValue(0, mxc_SetValue.pbInvertedOutput)
        ' The set-value inversion flag takes bit 0 and the actual-value inversion flag bit 1 of
        ' one flag value, which is sent as two hex digits ahead of the multiplexer indexes.
        lngValue = lngValue + mod_Functions_GenerateBitValue(1, mxc_lActualValue.pbInvertedOutput)
        'FSP074_PI_ContrInSelMux
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_PI_ContrInSelMux", mod_Convert_LongToHexString(lngValue, 2) & _
                                                                                                                mxc_lActualValue.f_sMuxSelectedIndexAsHexValue() & _
                                                                                                                mxc_SetValue.f_sMuxSelectedIndexAsHexValue())

        'FSP075_Controller1_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl.f_sMultiplierAsHexValue)

        'FSP076_PI_Controller_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP076_PI_Controller_PI_Settings", PiControllerControl.f_sPI_ControllerSettings)

        'FSP077_PI_Controller_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_PI_Controller_Limits", PiControllerControl.f_sPI_ControllerUoLimits)

        'FSP078_PI_Controller_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_PI_Controller_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds() & PiControllerControl.f_sP2_EnableComparatorThresholds())

        'FSP080_AdderSourceSelectionMultiplexer
        lngValue = mod_Functions_GenerateBitValue(0, mxc_Adder1.pbInvertedOutput)
        ' Same layout as FSP074: Adder1 inversion in bit 0, Adder2 in bit 1, then the Adder2 index
        ' before the Adder1 index in the payload.
        lngValue = lngValue + mod_Functions_GenerateBitValue(1, mxc_Adder2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lngValue, 2) & mxc_Adder2.f_sMuxSelectedIndexAsHexValue & mxc_Adder1.f_sMuxSelectedIndexAsHexValue)

        'FSP081_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_AdderLimits", AdderControl.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP082_PWM_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_PWM_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbTrParallel), 2) & _
                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdDeadTime), 2) & _
                                            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbPWM_Enable), 2) & _
                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdPWM_OnTime), 4))

        'Walter PWM Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Walter_PWM_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pb_chk_WalterPWM_Enable), 2) & _
                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdWalterPWM_Thrs), 4))

        'FSP084_PWM_SoftSwitch_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_PWM_SoftSwitch_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbSoftSwitching), 2) & _
                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOffTr), 2) & _
                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_2), 2) & _
                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_1), 2))

        'FSP085_PWM_CorrectionTimes
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_PWM_CorrectionTimes", mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_4), 2) & _
                                                                                                                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_3), 2) & _
                                                                                                                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_2), 2) & _
                                                                                                                                            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_1), 2))

        ' The field is set from the project-wide list of SPI extension modules in load-switch
        ' mode: any entry at all sets it, an empty list clears it, and it feeds bit 4 of FSP086
        ' below.
        If mod_Variables.ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.Count > 0 Then
            bMultiLoadMainPC = True
        Else
            bMultiLoadMainPC = False
        End If

        'FSP086_ZFC_CmdGen_Cfg
        lngValue = mod_Functions_GenerateBitValue(0, chk_MainPC_IPM.Checked)
        lngValue = lngValue + mod_Functions_GenerateBitValue(4, bMultiLoadMainPC)

        ' Both inputs are rebuilt on every send, so the record always reflects the current
        ' checkbox and extension-module state.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_ZFC_CmdGen_Cfg", mod_Convert_LongToHexString(lngValue, 2))

        'FSP087_ZFC_CmdGen_HystThrs
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_ZFC_CmdGen_HystThrs", ZfcCmdGenControl.f_sZFC_Comparators_Settings)

        'FSP089_ZFC_CmdGen_DelCfg
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_ZFC_CmdGen_DelCfg", mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_FE_DelayValue), 6) & _
                                            mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_RE_DelayValue), 6) & _
                                            mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_FE_DelayValue), 6) & _
                                            mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_RE_DelayValue), 6))

        ' The averaging and digital filter records are queued last, after all the controller, PWM
        ' and command generator records.
        WriteFSP091_GenericADC_AverageCfg()

        WriteFSP094_DigitalFilterSettings()

    End Sub
#End Region

#End Region

#Region "Event Procedures"

    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        ' Forwards the calibration control's requests unchanged into the form's common send
        ' routine, so its reads and writes join the same buffer as the form's own.
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)  'Common Routine
    End Sub

#Region "Form-, Control-, Combobox- Events"
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Get the relevant position of the control in the system configuration from the forms name
        If Me.Name.Contains("USI No.:") Then
            ' Takes the two characters after each marker as the number, so a name containing USI
            ' No.:03 and Module No.:07 gives USI 3 and module 7. Every later send from this form
            ' is addressed with these values.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure only a message is shown; loading continues and the position fields keep
            ' their existing values.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding failed. [ZFCPortA]", ShowMessage.ShowMsgImage.Err)
        End If

        'Display the forms name in its title
        Me.Text = Me.Name

        'Initialize LiveViews
        chk_ControllerLiveView.Checked = False
        chk_DigitalComparatorsLiveView.Checked = False
        chk_EnvironmentLiveView.Checked = False
        ' Setting Checked to False when it is already False raises no CheckedChanged, so the
        ' handler is called directly to set the colour and text of all three boxes.
        chk_LiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_DigitalComparatorsLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        ' Starts with the configuration included, which is what pbchk_AddConfigurationToParameters
        ' reports until the user changes it.
        chk_AddConfigurationToParameters.Checked = True

        ' Each averaging selector starts at its first entry.
        cbo_FieldActVal_AverageSel.SelectedIndex = 0
        cbo_I_Load_AverageSel.SelectedIndex = 0
        cbo_ExtADC_AverageSel.SelectedIndex = 0
        cbo_U_ZW_AverageSel.SelectedIndex = 0

        'Initialize AnalogInput/Output names
        tbo_AnalogInputValueA_CorFac.Text = 1.ToString("0")
        tbo_AnalogInputValueB_CorFac.Text = 2.ToString("0")
        tbo_AnalogInputValueC_CorFac.Text = 10.ToString("0")
        tbo_AnalogInputValueD_CorFac.Text = 10.ToString("0")

        'UserControl_ADCCalibration_Initialize
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"

        ' Switches the calibration control to manual calibration mode.
        UserControl_ADCCalibration.pchk_CalibrateManually = True

        mod_Functions_InitDACOffsetGainSettings(Me)

        'Initialize Multiplexers
        EnterAllCommonMultiplexerItems()

        'Configure CICJX Chip
        WriteFSP072_Configure_ICJX_Chip()

        'ComparatorSetValue Init
        ComparatorThresholdSetValue_n_Init()

        'Comparator enable disable n
        ComparatorEnableDisable_n()

        'FSP004_ModuleInterlocks
        'InterlocklistControl needs information from main config file and tft text file  to function correctly
        InitInterlockListControl()

        ' Runs after the interlock list and multiplexers are initialised, so the control setup can
        ' rely on their contents.
        InitAllControls()

        'Call tbo_ModuleName_TextChanged to initialize ECB Forms
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after all initialisation, so forwarded read data is evaluated
        ' only once the controls are set up.
        AddHandlers()

        ' The periodic timer starts last, once the form is fully initialised.
        TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' AddHandlers and RemoveHandlers must stay paired with the same delegates; the module-level
    ''' event otherwise keeps a reference to this form and keeps delivering read data to it.
    ''' </summary>
    Private Sub AddHandlers()
        'IPC Handlers
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Attaches the common handlers through _handler; RemoveHandlers passes the same field so
        ' the matching handlers can be detached.
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        'Remove IPC Handlers
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

#End Region

    ''' <summary>
    ''' The completion flag is set only after the calibration control's shown routine has run.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Application exit, Task Manager and Windows shutdown cases do nothing, so those closes
        ' proceed normally.
        Select Case e.CloseReason
            Case Is = CloseReason.ApplicationExitCall
            Case Is = CloseReason.TaskManagerClosing
            Case Is = CloseReason.UserClosing
                ' Without the global flag, a user close is cancelled and the form is minimised, so
                ' its state and handlers remain in place.
                If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Only a real close detaches the event handlers.
                    RemoveHandlers()
                End If
                ' The flag is cleared in both branches, so each request for a real close applies
                ' to a single closing attempt.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case Is = CloseReason.WindowsShutDown
        End Select
    End Sub

#Region "Specific Procedures"
    ''' <summary>
    ''' The digital comparators and environment boxes raise this by event (the controller box also
    ''' has its own handler), and it is also called directly at load for all three.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chk_DigitalComparatorsLiveView.CheckedChanged, chk_EnvironmentLiveView.CheckedChanged

        ' The cast assumes a CheckBox sender, which every handled event and each direct call from
        ' Load provides.
        With CType(sender, CheckBox)
            If .Checked Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If
        End With

    End Sub

    Private Sub WriteFSP072_Configure_ICJX_Chip()
        ' And binds tighter than Or, so the writes go out when the connected module matches
        ' available-module entry 66 in class, subclass and both firmware release numbers, or
        ' whenever the PARA text file is being generated regardless of the module.
        If mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iModuleClass = mod_Variables.FriendGlobal_strctAvailableModulesDefinition(66).iModuleClass And _
           mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iModuleSubClass = mod_Variables.FriendGlobal_strctAvailableModulesDefinition(66).iModuleSubClass And _
           mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iFWMajorRelease = mod_Variables.FriendGlobal_strctAvailableModulesDefinition(66).iFWMajorRelease And _
           mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iFWMinorRelease = mod_Variables.FriendGlobal_strctAvailableModulesDefinition(66).iFWMinorRelease Or _
           mod_Variables.ProjectWideVariables.bGeneratingPARATextFile Then
            'FSP072_ICJX_WR_Config
            'SPICMD_ValueWriteToSC
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "760808")

            'SPICMD_SerialValuesEnable
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6C0000")

            'SPICMD_FastBaseLoadEnable
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "780800")

            'SPICMD_ManguageLoadSetCurrent
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "000F0F")
        End If
    End Sub

#End Region

#End Region

End Class
End Namespace
