' Hosts a module configuration window and exposes its state to other code through a set of small
' interfaces: the pending or memorized interlocks, all interlock display texts, the module name,
' the "add configuration" check box and a routine that writes the whole module configuration.
' Every USB request it makes is tagged with the USI and module numbers kept in
' strctModulePosition. Those numbers are decoded from the form's Name during Load, so Load must
' run before any request is sent. Load also configures the two child user controls, sets defaults
' and registers event handlers. When the user closes the window it is minimized, unless a global
' flag asks for a real close, and only that path removes the handlers.
Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Writes a read request for the interlock block into the USB send buffer, then scans interlock
    ''' slots 0 to 31 in the list control. A slot is reported when either of its "not" flags is
    ''' False, meaning it is pending or memorized. Slots that are neither are skipped, so the list
    ''' can be empty.
    ''' </summary>
    ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst_AllCurrentlyPendingOrMemorizedInterlocks As New List(Of String)
            Dim i32InterlockIndex As Int32
            With InterlocklistControl
                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks" _
                , "")
                For i32InterlockIndex = 0 To 31
                    .ReadInterlockDataFromInterlockList(i32InterlockIndex)
                    If .pbInterlockNotPending = False Or .pbInterlockNotMemorized = False Then
                        ' Example: slot 5, USI 3, module 12, type 7, not pending False, not
                        ' memorized True, name "X" gives
                        ' "Interlock005USI03Module12Type007Pending0Memorized1NameX". The digits
                        ' hold the "not" flags, so Pending0 means the interlock is pending.
                        ' Convert.ToInt32 turns True into 1, and Math.Abs keeps the digit
                        ' non-negative.
                        lst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" + i32InterlockIndex.ToString("000") + "USI" + strctModulePosition.iUSINr.ToString("00") + "Module" + strctModulePosition.iModuleNr.ToString("00") + "Type" + .piInterlockType.ToString("000") + "Pending" + Math.Abs(Convert.ToInt32(.pbInterlockNotPending)).ToString("0") + "Memorized" + Math.Abs(Convert.ToInt32(.pbInterlockNotMemorized)).ToString("0") + "Name" + .psInterlockTFTDisplayedName)
                    End If
                Next
            End With
            Return lst_AllCurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property


    Friend Function InterlockNotPending(iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        ' Passes the bit index straight to the list control. The meaning of the result is given in
        ' the trailing comment.
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)    'False means pending; True means: Interlock is NOT pending
    End Function


    Friend Function InterlockNotMemorized(iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        ' Same pattern as InterlockNotPending, but for the memorized state.
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)    'False means memorized; True means: Interlock is NOT memorized
    End Function


    ''' <summary>
    ''' Always returns 32 entries, and the list position equals the interlock index, including slots
    ''' whose text is empty.
    ''' </summary>
    ReadOnly Property plst_AllInterlockTexts As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_AllInterlockTexts As New List(Of String)
            Dim iInterlockIndex As Integer
            With InterlocklistControl
                For iInterlockIndex = 0 To 31
                    lst_AllInterlockTexts.Add(.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockIndex))
                Next
            End With
            Return lst_AllInterlockTexts
        End Get
    End Property


    ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            ' Returns the text box content as it is, so an empty box gives an empty name.
            Return Me.tbo_ModuleName.Text
        End Get
    End Property


    ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return Me.chk_AddConfigurationToParameters.Checked
        End Get
    End Property


    ''' <summary>
    ''' If the charging time does not parse to a value above 0, the user is asked whether to use 5
    ''' seconds. Answering No leaves the value as it is and the writes still go ahead. After that
    ''' check, the writes run in a fixed order: interlock masks, set values A to D, average
    ''' determination, interlock MUX, counters, chip setup, DAC configuration, high-speed return
    ''' channel and comparator thresholds.
    ''' </summary>
    Friend Sub SendModuleParameters(bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        If Not (mod_Convert_StringToInteger(Me.tbo_ChargingTimeForTheCapacitorBank.Text) > 0) Then
            If (ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on." _
            , "Should a standard charging time of 5 seconds be entered?" _
            , ShowMessage.ShowMsgImage.Question _
            , ShowMessage.ShowMsgButtons.YesNo _
            , ShowMessage.ShowMsgDefaultButton.Button1 _
            , "No charging time is defined" _
            , "Microsoft Sans Serif" _
            , 8) = DialogResult.Yes) Then
                ' VB converts the integer 5 to the string "5" when it is assigned to Text.
                Me.tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        WriteFSP011_InterlockMasksConfiguration()
        btn_WriteSetValueA_Click()
        btn_WriteSetValueB_Click()
        btn_WriteSetValueC_Click()
        btn_WriteSetValueD_Click()
        ' The payload is the average-determination value taken from the ADC calibration control,
        ' converted to hex with width argument 2.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_AverageDetermination", mod_Convert_LongToHexString(UserControl_ADCCalibration.ADCConfiguration_SetGet_AverageDeterminationInfo(), 2))

        WriteFSP064_InterlockSelectMUX()
        ' The payload joins four hex fields built with width argument 2: reclosing blocking time,
        ' blocking time before the controller enables, the constant 1 and the charging time. The
        ' charging time is read again here, so a value of 5 set by the dialog above is the one
        ' sent.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ValCounter", mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_BlockingTimeForReclosing.Text), 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_BlockingTimeBeforeControllerEnables.Text), 2) + mod_Convert_LongToHexString(1, 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        Configure_ICJX_Chip()
        btn_WriteDACConfigurationIntoModuleRAM_Click()
        WriteUSIHighSpeedReturnChannelConfiguration()
        WriteFSP077_Generic_ADCs_ComparatorThresholds()
    End Sub



    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(sender As Object, e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        ' Forwards USB requests raised by the ADC calibration control into the form's send buffer,
        ' using the USI and module numbers carried in the event arguments.
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub
    ''' <summary>
    ''' strctModulePosition is decoded first because the child controls and every later request
    ''' depend on it.
    ''' </summary>
    Private Sub LoadThisForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If (Me.Name.Contains("USI No.:") = True) Then
            ' Takes the two characters after each marker. For example, a name containing "USI
            ' No.:03" and "Module No.:12" gives USI 3 and module 12. Convert.ToInt32 throws a
            ' FormatException if those characters are not numeric.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure the position keeps its previous values and loading continues.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADIOMII]", ShowMessage.ShowMsgImage.Critical)
        End If

        InitAllControls()
        InitInterlockListControl()
        Me.Text = Me.Name
        ' Calls the handler directly so the initial colour, text and blanked labels match the
        ' box's starting state. The sender must be a CheckBox because the handler casts it.
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_AddConfigurationToParameters.Checked = True


        UserControl_ADCCalibration.piParentUSINr = Me.strctModulePosition.iUSINr
        UserControl_ADCCalibration.piParentModuleNr = Me.strctModulePosition.iModuleNr
        ' Fixed parameter names that the calibration control uses when it builds its own requests.
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"

        ' Turns on manual calibration for the calibration control.
        UserControl_ADCCalibration.pchk_CalibrateManually = True

        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP076_intFunctionGenerator"
        ' The mode and trigger lists are cleared first so the items are not added twice.
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Clear()
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Add("Pulse mode")
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Add("Ramp mode")
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Clear()
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Add("None (free running)")
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Add("User Button")

        ' Sets a default charging time, which is the value SendModuleParameters checks.
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "2"

        mod_Functions_InitSetValueTextBoxes(Me, "tbo_SetValue")
        mod_Functions_InitDACOffsetGainSettings(Me)
        ' Runs the name handler once so the initial module name takes effect without user input.
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)
        ' The handlers are registered here and removed only on a real close in FormClosing.
        AddHandlers()
        Me.Timer500ms.Enabled = True

    End Sub

    Private Sub AddHandlers()
        ' AddressOf the same method gives an equal delegate, so RemoveHandlers can detach exactly
        ' this subscription.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_AddCommonHandlers(Me, Me._handler)
    End Sub
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_RemoveCommonHandlers(Me, Me._handler)
    End Sub
    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        ' Set only after both child controls have run their Shown logic.
        Me.bFormCompletelyLoaded = True

    End Sub
    Private Sub CloseThisForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is handled, and Close() called from code also arrives with this reason.
        ' Other reasons close the form without calling RemoveHandlers.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'The application marshals a call to this method.
            Case CloseReason.TaskManagerClosing
                'The Windows Task Manager is closing the application.
            Case CloseReason.UserClosing
                'The user wants to close this control/form/window by clicking on the Windows close symbol ("X").
                'But actually the window shall not be closed but just be minimized! To do so, we must tell the FormClosing event of the form, that the user does not want to close the app
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling the close keeps the form and its handlers alive, and the window
                    ' is only minimized.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'This section will only be entered when the form is being programmatically closed.
                    RemoveHandlers()
                End If
                ' The flag is cleared after every user close, so one request for a real close
                ' applies to one close only.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                '  The operating system is closing.
        End Select
    End Sub
    Private Sub chk_LiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged

        ' The cast assumes the sender is a CheckBox. Load meets this by passing the check box
        ' itself.
        Dim chk_TheCheckboxLiveView As CheckBox = CType(sender, CheckBox)

        If (chk_TheCheckboxLiveView.Checked = True) Then
            chk_TheCheckboxLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_TheCheckboxLiveView.Text = "Live View Enabled"
        Else
            chk_TheCheckboxLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_TheCheckboxLiveView.Text = "Live View Disabled"
        End If
        ' Labels are blanked only for this check box and only when it is unchecked. Checking it
        ' again does not restore values here.
        If chk_TheCheckboxLiveView.Name = "chk_EnvironmentLiveView" And chk_TheCheckboxLiveView.Checked = False Then
            'Here you find a lot of control's that need to be set to "blank"
            Me.lbl_ModuleSerialNumber.Text = "- - -"
            Me.lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
            Me.lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
            Me.lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
            Me.lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
            ' Power readings reset to white, while the temperature and status labels below reset
            ' to light gray.
            Me.lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
            Me.lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
            Me.lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
            Me.lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White

            Me.lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
            Me.lbl_ModuleAnalogPowerPos12_0V_Value.Text = "- - -"
            Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Text = "- - -"
            Me.lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
            Me.lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
            Me.lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
            Me.lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = Color.White
            Me.lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = Color.White

            Me.lbl_ComparatorInputPositive.Text = "- - -"
            Me.lbl_ComparatorInputNegative.Text = "- - -"
            Me.lbl_ComparatorThresholdPositive.Text = "- - -"
            Me.lbl_ComparatorThresholdNegative.Text = "- - -"

            Me.lbl_EnvironmentTemperatureValue.Text = "- - -"
            Me.lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
            Me.lbl_AnalogRegulatorTemperatureValue.Text = "- - -"

            Me.lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            Me.lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

            Me.lbl_ActualValueADC.Text = "- - -"
            Me.lbl_AnalogInputValueA.Text = "- - -"
            Me.lbl_AnalogInputValueB.Text = "- - -"
            Me.lbl_AnalogInputValueC.Text = "- - -"
            Me.lbl_AnalogInputValueD.Text = "- - -"


            ' Blanks the status indicators and resets their colour.
            Me.lbl_MainContactorClosed.Text = "- - -"
            Me.lbl_ExtControllerLock.Text = "- - -"
            Me.lbl_PSSActive.Text = "- - -"
            Me.lbl_ControllerEnable.Text = "- - -"
            Me.lbl_USIInHighspeed.Text = "- - -"
            Me.lbl_Interlocks.Text = "- - -"
            Me.lbl_ModuleReady.Text = "- - -"
            Me.lbl_CheckSum.Text = "- - -"
            Me.lbl_PSUStatus.Text = "- - -"

            Me.lbl_MainContactorClosed.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_ExtControllerLock.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_PSSActive.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224) 'Light gray
            Me.lbl_PSUStatus.BackColor = Color.FromArgb(224, 224, 224) 'Light gray

        End If
    End Sub
End Class
End Namespace
