' Lets outside code read this module's interlocks, interlock texts, name and the add-configuration
' checkbox, and push the whole module configuration, through the interfaces it implements. Every
' module request goes through mod_Events_WriteIntoUSBSendBuffer, addressed with the USI and module
' numbers in strctModulePosition, which Load parses from the form's Name. Load sets up controls
' and the ADC calibration control, writes the chip and comparator settings, then attaches handlers
' and starts the live-update timer. Shown completes the calibration control's setup and sets
' bFormCompletelyLoaded.
Imports ACU_Controls.USICommunication
Imports ShowMessage
Imports ShowMessage.ShowMessage



Imports System.Windows.Forms.DataVisualization.Charting

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized

    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName

    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Properties AddHandlers to ControlArrays"


    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            ' Each Get builds a new list: it queues an RD of FSP004_ModuleInterlocks, then walks
            ' interlock indexes 0 to ciNumberOfModuleInterlocks - 1 through InterlocklistControl.
            plst_AllCurrentlyPendingOrMemorizedInterlocks = New List(Of String)

            'Read all interlocks from the module into interlockList
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            'Read interlock settings from the interlock list
            For iCounter = 0 To ciNumberOfModuleInterlocks - 1 '0 ... 23
                InterlocklistControl.ReadInterlockDataFromInterlockList(iCounter)
                ' Both flags are negated ("Not pending", "Not memorized"), so an entry is added
                ' when the interlock is pending or memorized or both.
                If Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized Then 'write value into list only if it is necessary
                    ' The digits are the raw Not-flags, so Pending0 means pending. Example:
                    ' interlock 5 on USI 2, module 3, type 7, pending and not memorized gives
                    ' "Interlock005USI02Module03Type007Pending0Memorized1Name" followed by the
                    ' display name.
                    plst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & iCounter.ToString("000") & "USI" & strctModulePosition.iUSINr.ToString("00") & "Module" & strctModulePosition.iModuleNr.ToString("00") & "Type" & InterlocklistControl.piInterlockType.ToString("000") & "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iCounter
        End Get
    End Property


    Friend Function InterlockNotPending(iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        ' Looks up one interlock bit in InterlocklistControl, with no module read queued first.
        InterlockNotPending = InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        ' Same lookup as InterlockNotPending, but for the memorized flag.
        InterlockNotMemorized = InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            ' Has one entry for each interlock index, in order, so a list position equals its
            ' interlock number.
            plst_AllInterlockTexts = New List(Of String)
            'Fills the interlockList with the interlockText
            For iCounter = 0 To ciNumberOfModuleInterlocks - 1  '0 ... 23
                plst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iCounter))
            Next
        End Get
    End Property


    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            ' Returns the text box as currently edited, not a value read back from the module.
            psModuleName = tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Writes each configuration block as its own WR to this module's position, in a fixed order.
    ''' The FSP011, FSP065, FSP066/067, FSP070/071, FSP072 and FSP091 blocks are built by helper
    ''' methods; the others are assembled here.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        WriteFSP011_InterlockMasksConfiguration()

        WriteFSP065_ComparatorSettingsIntoModuleRAM()

        WriteFSP066_FSP067_DAC_Settings()

        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()

        WriteFSP072_Configure_ICJX_Chip()

        Dim lTemp As Long = 0
        ' Bit 0 holds the set-value multiplexer's inverted-output flag and bit 1 the actual-value
        ' multiplexer's; the two values are summed into one flag field.
        lTemp = mod_Functions_GenerateBitValue(0, mxc_SetValue.pbInvertedOutput)
        lTemp += mod_Functions_GenerateBitValue(1, mxc_lActualValue.pbInvertedOutput)
        ' Payload is the two-digit flag field, then the actual-value mux index, then the set-value
        ' mux index.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_PI_ContrInSelMux", mod_Convert_LongToHexString(lTemp, 2) & mxc_lActualValue.f_sMuxSelectedIndexAsHexValue & mxc_SetValue.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl.f_sMultiplierAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP076_PI_Controller_PI_Settings", PiControllerControl.f_sPI_ControllerSettings)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_PI_Controller_Limits", PiControllerControl.f_sPI_ControllerUoLimits)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_PI_Controller_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds & PiControllerControl.f_sP2_EnableComparatorThresholds)

        ' Assigned, not added, so the FSP074 flags held in lTemp are not carried into the adder
        ' flags.
        lTemp = mod_Functions_GenerateBitValue(0, mxc_Adder1.pbInvertedOutput)
        lTemp += mod_Functions_GenerateBitValue(1, mxc_Adder2.pbInvertedOutput)
        ' Adder2's mux index comes before Adder1's, the reverse of the flag bit order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & mxc_Adder2.f_sMuxSelectedIndexAsHexValue & mxc_Adder1.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_AdderLimits", AdderControl.f_sFSPxxx_MinMaxValue_24Bits)

        ' Fields in order: parallel flag (2 hex digits), dead time (2), PWM enable (2), on time
        ' (4). CLng rounds the double values to the nearest whole number, with halves going to the
        ' even number.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_PWM_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbTrParallel), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdDeadTime), 2) & mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbPWM_Enable), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdPWM_OnTime), 4))

        ' Enable flag in 2 digits, then the threshold in 4.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Zalvivia_PWM_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pb_chk_ZalviviaPWM_Enable), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdZalviviaPWM_Thrs), 4))

        ' Flag, then off time, then on time 2 before on time 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_PWM_SoftSwitch_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbSoftSwitching), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOffTr), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_2), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_1), 2))

        ' Correction factors go from 4 down to 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_PWM_CorrectionTimes", mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_4), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_3), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_2), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_1), 2))

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_ZFC_CmdGen_HystThrs", ZfcCmdGenControl.f_sZFC_Comparators_Settings)

        ' Input 2 selection comes before input 1, one hex digit each.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_ZFC_CmdGen_InMuxSel", mod_Convert_LongToHexString(ZfcCmdGenControl.pi_mco_CmdGenInpu2tSel_SelectedIndex, 1) & mod_Convert_LongToHexString(ZfcCmdGenControl.pi_mco_CmdGenInpu1tSel_SelectedIndex, 1))

        ' Four 6-digit fields: the Thy/Fir falling and rising edge delays, then the OE falling and
        ' rising edge delays.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_ZFC_CmdGen_DelCfg", mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_FE_DelayValue), 6) & mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_RE_DelayValue), 6) & mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_FE_DelayValue), 6) & mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_RE_DelayValue), 6))

        WriteFSP091_GenericADC_AverageCfg()
    End Sub


#End Region

#Region "Form Handlers"

    ''' <summary>
    ''' Forwards the calibration control's read/write requests unchanged, so they share this form's
    ''' send buffer.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub

#Region "Form Standard Handlers"

    Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Expects the Name to carry two digits after "USI No.:" and after "Module No.:". For
        ' example "... USI No.:03 Module No.:12" gives USI 3, module 12.
        If Name.Contains("USI No.:") Then
            strctModulePosition.iUSINr = Convert.ToInt32(Name.Substring(Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Name.Substring(Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' When the marker is absent, only a message is shown and strctModulePosition keeps
            ' whatever it held before, which later requests then use.
            ShowMsg("The form name decoding failed. [ZFCPortA]", ShowMsgImage.Information)
        End If
        'Display Form Name
        Text = Name
        ' Called with a Nothing argument so the live-view state matches the checkbox at start.
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing) 'Environment Live

        'INIT CONTROLS ON FORM
        chk_AddConfigurationToParameters.Checked = True
        ' Each averaging selector starts on its first entry.
        cbo_U_ZW_AverageSel.SelectedIndex = 0
        cbo_ExtADC_AverageSel.SelectedIndex = 0
        cbo_I_Load_AverageSel.SelectedIndex = 0
        cbo_FieldActVal_AverageSel.SelectedIndex = 0

        ' The calibration control gets this module's address and the FSP register names it reads
        ' and writes.
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
        UserControl_ADCCalibration.pchk_CalibrateManually = True

        mod_Functions_InitDACOffsetGainSettings(Me)

        EnterAllCommonMultiplexerItems()

        ' The chip configuration is sent during Load, before the comparators are set up.
        WriteFSP072_Configure_ICJX_Chip()

        'firstly set the thresold value
        ComparatorThresholdSetValue_n_Init()
        'secondly enable the comparator
        ComparatorEnableDisable_n()

        InitInterlockListControl()

        InitAllControls()

        ' Called directly so the handler's effects apply to the initial module name.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after all the initialisation above, as AddHandlers requires.
        Call AddHandlers()

        'Enable automatics live update
        TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' Subscribes EvaluateResponseOfReadFSPxx_Event to the shared read-data event and adds the
    ''' common control handlers through _handler.
    ''' </summary>
    Private Sub AddHandlers()
        'ONLY call after Me.LoadThisForm_Load(sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load or Me.Shown !!!
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Briefly get Common Handler _handler
        mod_Functions_AddCommonHandlers(Me, _handler)

        'Add Specials Handlers
        ' none
    End Sub

    ''' <summary>
    ''' Undoes AddHandlers, using the same _handler, so the same delegates are detached.
    ''' </summary>
    Private Sub RemoveHandlers()
        'ONLY call after Me.LoadThisForm_Load(sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load or Me.Shown !!!
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Briefly get Common Handler _handler
        mod_Functions_RemoveCommonHandlers(Me, _handler)

        'Remove Specials Handlers
        ' none
    End Sub

    ''' <summary>
    ''' bFormCompletelyLoaded becomes True only here, after Load has finished and the calibration
    ''' control's Shown step has run.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, ByVal e As EventArgs) Handles Me.Shown
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()
        bFormCompletelyLoaded = True
    End Sub

#End Region


#End Region

End Class
End Namespace
