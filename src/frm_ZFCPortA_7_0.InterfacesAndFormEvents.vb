' Lets other code query this port form's interlocks, module name and configuration checkbox, and
' pushes the module's whole parameter set as a series of FSP write requests through
' mod_Events_WriteIntoUSBSendBuffer. Every request here is addressed with strctModulePosition,
' which the Load handler fills by parsing the form name, so Load must run before any query or
' send. Load also initialises the controls, subscribes the response handlers and starts the timer.
' A user close only minimises the form unless a global flag allows a real close, and only that
' real close unsubscribes the handlers.
Option Strict On
Imports System.ComponentModel
Imports ACU.ACUDatatype
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_0
   Inherits System.Windows.Forms.Form
   Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
              IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts,
              IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Properties for Interface Compatibility"

   ''' <summary>
   ''' Queues a read of the FSP004 interlock block, then scans the interlock list control. Nothing
   ''' here waits for a reply, so the scan sees whatever the list control holds when the loop runs.
   ''' </summary>
   Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks(
      ) As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
      Get
         Dim lst_Interlocks As New List(Of String)
         Dim iCounter As Integer

         mod_Events_WriteIntoUSBSendBuffer(
            sRDWR:="RD",
            iUSINr:=strctModulePosition.iUSINr,
            iModuleNr:=strctModulePosition.iModuleNr,
            sFSPNr:="FSP004_ModuleInterlocks",
            sFSPData:="")

         ' Checks every interlock bit from 0 to ciNumberOfModuleInterlocks - 1 in bit order, so
         ' the returned list is sorted by bit number.
         For iCounter = 0 To ciNumberOfModuleInterlocks - 1

            InterlocklistControl.ReadInterlockDataFromInterlockList(iInterlockBit:=iCounter)

            ' Both flags are negated states, so an interlock is listed when it is pending or
            ' memorized. Or (not OrElse) evaluates both sides, which is harmless here because they
            ' are plain property reads.
            If InterlocklistControl.pbInterlockNotPending = False Or
                  InterlocklistControl.pbInterlockNotMemorized = False Then

               ' Fixed-width record, e.g. bit 5 on USI 3, module 12, type 7, pending and not
               ' memorized gives "Interlock005USI03Module12Type007Pending0Memorized1Name…". The
               ' digits carry the Not flags, so 0 means pending or memorized.
               lst_Interlocks.Add(item:="Interlock" & iCounter.ToString("000") &
                    "USI" & strctModulePosition.iUSINr.ToString("00") &
                    "Module" & strctModulePosition.iModuleNr.ToString("00") &
                    "Type" & InterlocklistControl.piInterlockType.ToString("000") &
                    "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") &
                    "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") &
                    "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
            End If
         Next iCounter

         Return lst_Interlocks
      End Get
   End Property

   ''' <summary>
   ''' Delegates straight to the list control, so the result reflects the last data that control
   ''' received for this bit.
   ''' </summary>
   Friend Function InterlockNotPending(iInterlockBit As Integer) As Boolean _
      Implements IInterlockNotPending.InterlockNotPending
      Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
   End Function '(iInterlockBit As Integer) As Boolean

   Friend Function InterlockNotMemorized(iInterlockBit As Integer) As Boolean _
      Implements IInterlockNotMemorized.InterlockNotMemorized
      Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
   End Function

   Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) _
      Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
      Get
         'This function is used for a complete export of interlock data. (All texts)
         Dim lst_AllInterlockTexts As New List(Of String)
         Dim iCounter As Integer
         ' Adds one text per interlock bit whatever its state, so list index equals bit number.
         For iCounter = 0 To ciNumberOfModuleInterlocks - 1
            lst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iCounter))
         Next iCounter
         Return lst_AllInterlockTexts
      End Get
   End Property

   Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
      Get
         ' Returns the textbox content as typed, with no trimming or validation.
         Return tbo_ModuleName.Text
      End Get
   End Property

   Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean _
      Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
      Get
         Return chk_AddConfigurationToParameters.Checked
      End Get
   End Property

   Friend Sub SendModuleParameters(bSendParametersToFlash As Boolean) _
      Implements ISendModuleConfiguration.SendModuleParameters
      ' lVarValue is reused: it holds the inversion bits for FSP074 and is then overwritten for
      ' FSP080.
      Dim lVarValue As Long = 0

      ' The writes are queued in this fixed order, so the module receives them in the same
      ' sequence. A new FSP block must be added at the point where it should go out.
      WriteFSP011_InterlockMasksConfiguration()

      WriteFSP065_ComparatorSettingsIntoModuleRAM()

      WriteFSP066_FSP067_DAC_Settings()

      WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()

      WriteFSP072_Configure_ICJX_Chip()

      ' Inversion flags are summed into one value: bit 0 for the set-value mux, bit 1 for the
      ' actual-value mux. Note that the data string lists the actual-value index before the
      ' set-value index.
      lVarValue = mod_Functions_GenerateBitValue(0, mxc_SetValue.pbInvertedOutput)
      lVarValue += mod_Functions_GenerateBitValue(1, mxc_lActualValue.pbInvertedOutput)
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP074_PI_ContrInSelMux",
         sFSPData:=mod_Convert_LongToHexString(lVarValue, 2) & mxc_lActualValue.f_sMuxSelectedIndexAsHexValue() & mxc_SetValue.f_sMuxSelectedIndexAsHexValue())
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP075_Controller1_DifferenceCalculatorMultiplier",
         sFSPData:=DifferenceMultiplierControl.f_sMultiplierAsHexValue)
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP076_PI_Controller_PI_Settings",
         sFSPData:=PiControllerControl.f_sPI_ControllerSettings)
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP077_PI_Controller_Limits",
         sFSPData:=PiControllerControl.f_sPI_ControllerUoLimits)
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP078_PI_Controller_ComparatorLimits",
         sFSPData:=PiControllerControl.f_sI_DisableComparatorThresholds() & PiControllerControl.f_sP2_EnableComparatorThresholds)
      ' Same pattern as FSP074: bit 0 for Adder1, bit 1 for Adder2. The data string puts the
      ' Adder2 index first.
      lVarValue = mod_Functions_GenerateBitValue(0, mxc_Adder1.pbInvertedOutput)
      lVarValue += mod_Functions_GenerateBitValue(1, mxc_Adder2.pbInvertedOutput)
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP080_AdderSourceSelectionMultiplexer",
         sFSPData:=mod_Convert_LongToHexString(lVarValue, 2) & mxc_Adder2.f_sMuxSelectedIndexAsHexValue() & mxc_Adder1.f_sMuxSelectedIndexAsHexValue)
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP081_AdderLimits",
         sFSPData:=AdderControl.f_sFSPxxx_MinMaxValue_24Bits)
      ' Four fields of 2, 2, 2 and 4 hex digits. CLng rounds the Double values to the nearest
      ' integer with ties to even, so 12.5 becomes 12 and 13.5 becomes 14.
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP082_PWM_Settings",
         sFSPData:=
            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbTrParallel), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdDeadTime), 2) &
            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbPWM_Enable), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdPWM_OnTime), 4))

      ' Enable flag in 2 hex digits, then the threshold in 4.
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP083_Walter_PWM_Settings",
         sFSPData:=
            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pb_chk_WalterPWM_Enable), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdWalterPWM_Thrs), 4))
      ' After the enable flag the transition times go Off, On_2, On_1, which differs from the
      ' numeric order.
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP084_PWM_SoftSwitch_Settings",
         sFSPData:=
            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbSoftSwitching), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOffTr), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_2), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_1), 2))

      ' Correction factors are sent from 4 down to 1, each as 2 hex digits.
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP085_PWM_CorrectionTimes",
         sFSPData:=
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_4), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_3), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_2), 2) &
            mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_1), 2))

      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP087_ZFC_CmdGen_HystThrs",
         sFSPData:=ZfcCmdGenControl.f_sZFC_Comparators_Settings)

      ' One hex digit per selector, input 2 before input 1.
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP088_ZFC_CmdGen_InMuxSel",
         sFSPData:=mod_Convert_LongToHexString(ZfcCmdGenControl.pi_mco_CmdGenInpu2tSel_SelectedIndex, 1) &
         mod_Convert_LongToHexString(ZfcCmdGenControl.pi_mco_CmdGenInpu1tSel_SelectedIndex, 1))

      ' Four delays of 6 hex digits each: ThyFir falling, ThyFir rising, OE falling, OE rising.
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:="WR",
         iUSINr:=strctModulePosition.iUSINr,
         iModuleNr:=strctModulePosition.iModuleNr,
         sFSPNr:="FSP089_ZFC_CmdGen_DelCfg",
         sFSPData:=
            mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_FE_DelayValue), 6) &
            mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_RE_DelayValue), 6) &
            mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_FE_DelayValue), 6) &
            mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_RE_DelayValue), 6))

      ' ADC averaging configuration is the last block queued.
      WriteFSP091_GenericADC_AverageCfg()

   End Sub '(bSendParametersToFlash As Boolean)

#End Region 'Implemented Properties from interfaces for compatibility.

#Region "Events"
   ''' <summary>
   ''' Passes the calibration control's request on unchanged, so its traffic goes through the same
   ''' send buffer as the form's own writes.
   ''' </summary>
   Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(
      sender As Object,
      e As USICommunication) _
   Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
      mod_Events_WriteIntoUSBSendBuffer(
         sRDWR:=e.sRDWR,
         iUSINr:=e.iUSINr,
         iModuleNr:=e.iModuleNr,
         sFSPNr:=e.sFSPNr,
         sFSPData:=e.sOptFSPData)
   End Sub

   Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

      ' Expects the form name to carry exactly two digits after "USI No.:" and after "Module
      ' No.:", e.g. "...USI No.:03 Module No.:12" yields USI 3 and module 12. Non-numeric
      ' characters there make Convert.ToInt32 throw.
      If Me.Name.Contains("USI No.:") = True Then
         'Get USI and module number from name of the module 
         strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
         strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
      Else
         ' Load continues after the message, with strctModulePosition keeping whatever values it
         ' already held.
         ShowMessage.ShowMessage.ShowMsg("The form name decoding failed. [ZFCPortA]", ShowMessage.ShowMsgImage.Info)
      End If
      ' The caption is the form name, so it also shows the decoded USI and module text.
      Text = Name

      ' Calls the handler directly to paint the initial colour and text of the environment
      ' live-view box. The controller box is only updated when it changes.
      chk_LiveView_CheckedChanged(sender:=chk_EnvironmentLiveView, e:=Nothing)

      ' Preset checked, so pbchk_AddConfigurationToParameters reports True until the user clears
      ' it.
      chk_AddConfigurationToParameters.Checked = True

      'Default averaging selection is Index 0
      cbo_U_ZW_AverageSel.SelectedIndex = 0
      cbo_ExtADC_AverageSel.SelectedIndex = 0
      cbo_I_Load_AverageSel.SelectedIndex = 0
      cbo_FieldActVal_AverageSel.SelectedIndex = 0

      'Setup Data for Calibration functions (Read, Write Voltages and Data Setting Acuraccy etc.)
      UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
      ' Hands the calibration control this module's address and the FSP names it must use, so its
      ' requests reach the same module as the form's.
      UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
      UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
      UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
      UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
      UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
      UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
      UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
      UserControl_ADCCalibration.pchk_CalibrateManually = True

      ' DAC defaults and multiplexer items are prepared before the ICJX write and comparator setup
      ' that follow.
      mod_Functions_InitDACOffsetGainSettings(frmActiveForm:=Me)
      EnterAllCommonMultiplexerItems() 'Application must run to get the form name.

      ' The ICJX chip is configured once at load here and again on every SendModuleParameters
      ' call.
      WriteFSP072_Configure_ICJX_Chip()
      ComparatorThresholdSetValue_n_Init()
      ComparatorEnableDisable_n()

      'Initiates all controls (displayed on the whole range form)
      InitInterlockListControl()
      ' Runs after InitInterlockListControl, so controls set up here can rely on the interlock
      ' list being ready.
      InitAllControls()

      ' Raised by hand because setting the initial text does not pass through this handler at this
      ' point.
      tbo_ModuleName_TextChanged(sender:=Me, e:=System.EventArgs.Empty) 'sets lbl_ModuleNameOnPortALabel

      ' Subscription comes after all initialisation, so forwarded read data does not reach
      ' EvaluateResponseOfReadFSPxx_Event before the controls are set up.
      AddHandlers()
      ' The timer starts last, once position, controls and handlers are in place.
      TimerXXXms.Enabled = True

   End Sub '(sender As Object, e As System.EventArgs) Handles MyBase.Load


   ''' <summary>
   ''' Must stay paired with RemoveHandlers: the same method and the same _handler must be passed,
   ''' or the removal will not match the subscription.
   ''' </summary>
   Private Sub AddHandlers()

      AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

      mod_Functions_AddCommonHandlers(Me, _handler)

   End Sub

   Private Sub RemoveHandlers()

      ' Without this removal the event source keeps a reference to the closed form and keeps
      ' delivering data to it.
      RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

      mod_Functions_RemoveCommonHandlers(Me, _handler)

   End Sub

   Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As System.EventArgs) _
      Handles Me.Shown

      ' The calibration control is notified before bFormCompletelyLoaded is set, so it completes
      ' its setup while the form still counts as loading.
      UserControl_ADCCalibration.uc_ADCCalibration_Shown()

      ' Set on Shown, not Load, so code checking this flag waits until the form is actually
      ' visible.
      bFormCompletelyLoaded = True

   End Sub '(sender As Object, e As System.EventArgs) Handles Me.Shown


   Private Sub CloseThisForm_FormClosing(sender As Object, e As FormClosingEventArgs) _
      Handles Me.FormClosing
      ' Only UserClosing is handled. For every other close reason the form closes without calling
      ' RemoveHandlers in this handler.
      Select Case e.CloseReason

         Case CloseReason.ApplicationExitCall

         Case CloseReason.TaskManagerClosing

         Case CloseReason.UserClosing
            'mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt lets the application really close the port forms.
            'If the use closes the window with red x, Me.WindowState is set to FormWindowState.Minimized instead, because we do not want
            'the window to be closed, but only minimized, when the user presses the red x.
            If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
               ' Cancelling keeps the form, its handlers and its timer alive. Minimising is what
               ' the user sees instead of closing.
               e.Cancel = True
               Me.WindowState = FormWindowState.Minimized
            Else
               RemoveHandlers()
            End If
            ' Reset after every user close, so each real close needs the global flag to be set
            ' again first.
            mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

         Case CloseReason.WindowsShutDown

      End Select

   End Sub '(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

#End Region 'Events

#Region "Methods"

   Private Sub chk_LiveView_CheckedChanged(sender As Object, e As System.EventArgs) _
      Handles chk_EnvironmentLiveView.CheckedChanged, chk_ControllerLiveView.CheckedChanged
      ' The cast throws if sender is not a CheckBox. Load passes chk_EnvironmentLiveView
      ' explicitly, so the cast holds there.
      Dim chk_LiveView As CheckBox = CType(sender, CheckBox)
      If chk_LiveView.Checked = True Then
         chk_LiveView.BackColor = ProjectWideConstants.cColorLightGreen
         chk_LiveView.Text = "Live View Enabled"
      Else
         chk_LiveView.BackColor = ProjectWideConstants.cColorLightCoral
         chk_LiveView.Text = "Live View Disabled"
      End If
   End Sub

#End Region 'Methods

End Class
End Namespace
