' Runs the ADC calibration and data measurement of this control as a state machine that advances
' one step on each executed tick of Timer100ms. Each step does one of two things. It sends a read
' or write request through evt_WriteIntoUSBSendBuffer and moves to a wait state. Or it checks
' whether a reply has arrived: a ProjectWideVariables flag, or a data string that was emptied
' before the request. A shared read-out sequence arms the data storage, polls its status, streams
' the samples over FSP225 and then jumps to a decode state; iADCCalibrationNextState and
' iADCCalibrationDecodeState act as return addresses set by the caller. A calibration measures
' offset and gain, writes them to the module, repeats both measurements to verify them and checks
' the tolerances. A tick counter aborts any wait that takes too long.
#Region " --- Imports ---"
Imports ShowMessage
#End Region

Namespace Power_Config_Advanced
    Partial Friend Class uc_ADCCalibration_16Bits
        Inherits System.Windows.Forms.UserControl

#Region " --- Private Events & Methods --- "

#Region " --- Internal timers ---"

        '***************************************************************************************
        ' Description:
        ' Local timer for package communication
        '
        ' Parameters:
        ' - sender -> Control handle
        ' - e -> Information related to sending control
        '
        ' Return value: 
        ' -
        '***************************************************************************************
        Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

            ' Any exception from a step lands in the Catch below. The Catch leaves
            ' iADCCalibrationState unchanged, so the same step runs again on the next tick.
            Try

                ' Nothing runs while no device is open, while the MFU flash is being programmed or
                ' while parameters are being written into the send buffer. Until these clear, the
                ' state machine and its timeout counter stay where they are.
                If ProjectWideVariables.bFT_DeviceOpen And
                   Not FriendGlobal_bMFUFlashProgrammingActive And
                   Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

#Region " --- To take care of slow down due to extensive read backs --- "
                    ' Throttles the state machine by the fill level of the USB send buffer: a tick
                    ' is skipped while the counter is below the fill percentage. For example, at
                    ' 30 percent the counter climbs from 0 to 30 over 30 skipped ticks and the
                    ' 31st tick runs a step. At 0 percent no tick is skipped.
                    If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
                        ' Do nothing and continue to count
                        iSkipTimerExecutionCounter += 1
                        ' Leaves the handler without touching the state, the progress bar or the
                        ' timeout counter.
                        Exit Try
                    Else
                        ' Restarting the count means skipping resumes before the next step, based
                        ' on the fill level at that time.
                        iSkipTimerExecutionCounter = 0
                        ' Proceed with old logic
                    End If
#End Region

                    ' Steps only run while all of these hold: this control's tab is the selected
                    ' tab of its TabControl, the parent form is not minimized and is the active
                    ' window, and the module's iAttributes has bit &H10000 set. Otherwise the
                    ' machine pauses in its current state. DirectCast throws if Me.Parent is not a
                    ' TabPage inside a TabControl, and the Catch then reports it.
                    If sParentName = DirectCast(DirectCast(Me.Parent, TabPage).Parent, TabControl).SelectedTab.Name And
                      Me.ParentForm.WindowState <> FormWindowState.Minimized And
                      GetActiveWindow() = Me.ParentForm.Handle And
                      CBool(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And &H10000) Then

#Region " --- Timeout check ---"

                        ' We expect all received frames from the microcontroller in time.
                        ' Otherwise something went wrong
                        If iSomethingWentWrongTimer >= iSomethingWrongTimerMax Then

                            ' The state that timed out is recorded so the abort message can name
                            ' it. Because the state is switched here, the Select below handles the
                            ' abort in this same tick.
                            iSomethingWentWrongInADCCalibrationState = iADCCalibrationState

                            ' mHighSpeedStream_Read doubled iSomethingWrongTimerMax when it sent
                            ' the request. On a timeout the halving in mHighSpeedStream_Wait is
                            ' never reached, so the limit is restored here instead.
                            If iADCCalibrationState = enum_ADCCalibrationState.mHighSpeedStream_Wait Then iSomethingWrongTimerMax >>= 1

                            ' Something went wrong
                            iADCCalibrationState = enum_ADCCalibrationState.mEnd_SomethingWentWrong

                        End If

#End Region

#Region " --- Updating ProgressBar ---"

                        ' State 0 is shown as idle; any other state shows its enum name and
                        ' position.
                        If iADCCalibrationState <> 0 Then

                            ' Update the progress bar and show what's going
                            Me.MyOwnProgressBar.Maximum = System.Enum.GetNames(GetType(enum_ADCCalibrationState)).Length
                            ' The numeric enum value is the bar position, and the maximum is the
                            ' count of enum names. The bar therefore shows where the current state
                            ' lies in the enum list, not how much of the run is done.
                            Me.MyOwnProgressBar.Value = iADCCalibrationState
                            ' The number in brackets is the current timeout count, e.g.
                            ' "mDataStorageStatus_Wait (3)" after three ticks without a reply.
                            Me.MyOwnProgressBar.Text = System.Enum.GetName(GetType(enum_ADCCalibrationState), iADCCalibrationState) & " (" & iSomethingWentWrongTimer.ToString & ")"

                        Else
                            ' Update the progress bar and show idle.
                            Me.MyOwnProgressBar.Maximum = 100
                            Me.MyOwnProgressBar.Value = 0
                            Me.MyOwnProgressBar.Text = "Idle"

                        End If

#End Region

#Region " --- AdcCalibration state machine ---"

                        ' State machine logic
                        Select Case iADCCalibrationState

                            ' Stays in this state and requests the sFSPxxx_ADCFAVResult field of
                            ' this module on every executed tick while the live view box is
                            ' checked. The reply is not handled in this method.
                            Case enum_ADCCalibrationState.mADCCableration_LiveView

                                ' Just read the FSP250_ADCFAV_Result continuously. In case its checked in the menu
                                If chk_ADCCalibrationLiveView.Checked Then

                                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCFAVResult, ""))

                                End If

                            ' Closes a run. It re-enables the controls remembered in
                            ' mADCCalibration_Measure, restores the button text, tells other
                            ' controls that the run has ended and parks the machine in
                            ' mADCCalibration_Idle.
                            Case enum_ADCCalibrationState.mADCCalibration_Start
                                ' Enable all controls and change the start and stop button text
                                EnableDisableAllControlsExceptOne(True, lstOfEnabledControlsWhenCalibrationStarts, btn_StartStopCalibration.Name)
                                btn_StartStopCalibration.Text = "Start calibration"

                                ' Fire event to stop calibration in other User Control
                                If Not bJustMeassureValuesDontCalibrate Then

                                    RaiseEvent evt_uc_StartOrEndOfCalibrationDetected(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))

                                Else

                                    ' The measure-only flag set by mDataMeasurement_Start is
                                    ' cleared here, so a later run calibrates again by default.
                                    RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
                                    bJustMeassureValuesDontCalibrate = False

                                End If


                                ' mADCCalibration_Idle has no Case in this Select, so the machine
                                ' does nothing until another part of the control sets a new state.
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Idle

                            ' The received flag is cleared before the request is sent, so the wait
                            ' state reacts only to a reply to this request and not to an earlier
                            ' one.
                            Case enum_ADCCalibrationState.mADCCalibration_CheckNiosVersionStart

                                ' Each request state resets the timeout counter; the matching wait
                                ' state adds one per tick without a reply.
                                iSomethingWentWrongTimer = 0

                                ProjectWideVariables.bFSP250_NiosII_SW_Version_Received = False

                                ' The Nios version is read from address 0/0, not from this
                                ' control's USI and module.
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP250_NIOS_SW_Version", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_CheckNiosVersionWait

                            Case enum_ADCCalibrationState.mADCCalibration_CheckNiosVersionWait

                                ' The version is compared as a double, so 7.00007 and above go on
                                ' to the module status check. A lower version shows an error and
                                ' ends the run via mEndX, before anything has been written to the
                                ' data storage.
                                If ProjectWideVariables.bFSP250_NiosII_SW_Version_Received Then

                                    ' Check Nios version has to be at least 7.00007.
                                    If ProjectWideVariables.dNiosII_SW_Version >= 7.00007 Then

                                        ' Goto the measurement
                                        iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure

                                    Else

                                        ' Disable timer
                                        Timer100ms.Enabled = False

                                        ' Give the user a chance
                                        ShowMessage.ShowMessage.ShowMsg("The current Nios software version Is " & ProjectWideVariables.dNiosII_SW_Version.ToString & "." & vbCrLf &
                                                                        "At least Nios version 7.00007 Is required for the DataStorage function.",
                                                                        ShowMsgImage.mError,
                                                                        "Nios software version doesn't fit",
                                                                        "Microsoft Sans Serif",
                                                                        8)

                                        ' Enable timer
                                        Timer100ms.Enabled = True

                                        iADCCalibrationState = enum_ADCCalibrationState.mEndX

                                    End If

                                Else

                                    ' Counts ticks without a version reply towards the timeout
                                    ' checked at the top of the handler.
                                    iSomethingWentWrongTimer += 1
                                End If

                            ' Remembers which controls are enabled now, so mADCCalibration_Start
                            ' can re-enable exactly these. The list is rebuilt on each run.
                            Case enum_ADCCalibrationState.mADCCalibration_Measure
                                ' Disable all controls except the start/stop button
                                lstOfEnabledControlsWhenCalibrationStarts.Clear()
                                lstOfEnabledControlsWhenCalibrationStarts = ListOfEnabledControls()
                                EnableDisableAllControlsExceptOne(False, lstOfEnabledControlsWhenCalibrationStarts, btn_StartStopCalibration.Name)
                                btn_StartStopCalibration.Text = "Stop calibration"

                                ' The module status string is emptied so the next state can take a
                                ' non-empty string as proof that the reply has arrived.
                                sMFU_FSP001_ModuleStatus_Data = String.Empty
                                iSomethingWentWrongTimer = 0

                                ' Request FSP001_ModuleStatus
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_CheckMFUModuleStatusLocalStart

                            Case enum_ADCCalibrationState.mADCCalibration_Measure_CheckMFUModuleStatusLocalStart

                                ' Waits until the reply has filled the module status string.
                                If sMFU_FSP001_ModuleStatus_Data <> String.Empty Then

                                    ' The reply is parsed as one 64-bit hexadecimal value. Bit 21
                                    ' set ends the run with a message via mEndX. Otherwise the
                                    ' nibble that
                                    ' mod_Functions_ExtractNibbleAndGetItsValueAsInteger extracts
                                    ' for position 16 is checked.
                                    Dim N_ModuleStatus As ULong = Convert.ToUInt64(sMFU_FSP001_ModuleStatus_Data, 16)

                                    ' Check bit 21 of the module status
                                    If mod_Functions_CheckIfSpecificBitIsSet(N_ModuleStatus, 21) Then

                                        ' Disable timer
                                        Timer100ms.Enabled = False

                                        ' Give the user a chance
                                        ShowMessage.ShowMessage.ShowMsg("The MFU must be switched to 'Local'.",
                                                                        ShowMsgImage.mError,
                                                                        "MFU is NOT in local mode",
                                                                        "Microsoft Sans Serif",
                                                                        8)

                                        ' Enable timer
                                        Timer100ms.Enabled = True

                                        ' mEndX returns straight to mADCCalibration_Start; nothing
                                        ' has been written to the data storage at this point.
                                        iADCCalibrationState = enum_ADCCalibrationState.mEndX

                                    Else

                                        ' Decode status information
                                        Dim N_StatusBits As Integer = mod_Functions_ExtractNibbleAndGetItsValueAsInteger(N_ModuleStatus, 16)

                                        ' Check the UnitOFF status
                                        If N_StatusBits = 2 Then

                                            ' Just measure the data
                                            If bJustMeassureValuesDontCalibrate Then

                                                ' A measure-only run skips the calibration set-up.
                                                ' It starts the shared read-out with the status read
                                                ' returning to the configuration read, and decodes
                                                ' the stream in mExtractingDataAndDoingAction.
                                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                                iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead
                                                iADCCalibrationDecodeState = enum_ADCCalibrationState.mExtractingDataAndDoingAction

                                            Else

                                                ' Goto next state
                                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_ReadADCResults_NotUsed_Done

                                            End If


                                        Else

                                            ' Disable timer
                                            Timer100ms.Enabled = False

                                            ' Give the user a chance
                                            ShowMessage.ShowMessage.ShowMsg("The MFU does not receive a valid {Unit OFF} status.",
                                                                            ShowMsgImage.mError,
                                                                            "Incorrect device status",
                                                                            "Microsoft Sans Serif",
                                                                            8)

                                            ' Enable timer
                                            Timer100ms.Enabled = True

                                            ' Any status value other than 2 ends the run the same
                                            ' way.
                                            iADCCalibrationState = enum_ADCCalibrationState.mEndX

                                        End If

                                    End If

                                Else

                                    'Wait for status
                                    iSomethingWentWrongTimer += 1

                                End If

                            ' Requests the CPU status of the power supply from address 0/0. The
                            ' received flag is cleared first so only a new reply counts.
                            Case enum_ADCCalibrationState.mADCCalibration_PSURequestSWCPUStatusStart

                                iSomethingWentWrongTimer = 0

                                ProjectWideVariables.bFSP242_CPUStatus_Received = False

                                ' Request the CPU status
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP242_SW_CPU_Status", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_PSURequestSWCPUStatusWait

                            Case enum_ADCCalibrationState.mADCCalibration_PSURequestSWCPUStatusWait

                                ' Once the status has arrived, a power supply that is switched on
                                ' ends the run through mEndX after a critical message.
                                If ProjectWideVariables.bFSP242_CPUStatus_Received Then

                                    ' The power supply has to be switched off
                                    If ProjectWideVariables.bFSP242_CPUStatus_PSU_IsOn Then

                                        ' Disable timer
                                        Timer100ms.Enabled = False

                                        ' Give the user a chance
                                        ShowMessage.ShowMessage.ShowMsg("The power supply is switched ON and NO data can be loaded from DataStorage in this state." & vbCrLf &
                                                                        "Switch the power supply OFF.",
                                                                        ShowMsgImage.mCritical,
                                                                        "PSU is switched ON",
                                                                        "Microsoft Sans Serif",
                                                                        8)

                                        ' Enable timer
                                        Timer100ms.Enabled = True

                                        iADCCalibrationState = enum_ADCCalibrationState.mEndX

                                    End If

                                Else

                                    iSomethingWentWrongTimer += 1

                                End If

                            ' Entry point of the shared status read. It empties the FSP017 string
                            ' and requests this module's data storage status.
                            ' mDataStorageStatus_Wait then decodes the reply and continues at
                            ' iADCCalibrationNextState, which every state that jumps here sets
                            ' first.
                            Case enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start

                                sFSP017_DataStorageStatus_Data = String.Empty
                                ' Polling loops come back through this state, so the timeout
                                ' counter is reset on every poll round. It therefore limits the
                                ' wait for one reply, not the total time until a polled condition
                                ' appears.
                                iSomethingWentWrongTimer = 0

                                ' Request the data storage status
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP017_DataStorageStatus", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.mDataStorageStatus_Wait

                            Case enum_ADCCalibrationState.mDataStorageStatus_Wait

                                ' A non-empty string marks the reply. Its first two hex digits
                                ' give the power of two of the stored sample count, and its fourth
                                ' character holds the status bits.
                                If sFSP017_DataStorageStatus_Data <> String.Empty Then

                                    ' Number of values in the data storage
                                    iExpectedDataFromDataStorageModul = Convert.ToInt32(Convert.ToUInt32("1", 16) << (Convert.ToInt32(sFSP017_DataStorageStatus_Data.Substring(0, 2), 16) - 1))
                                    ' The count above is 1 shifted left by one less than the value
                                    ' of the first two hex digits. A reply starting with "0B"
                                    ' gives 11, so 1 << 10 = 1024 samples. This count is later the
                                    ' divisor for the averages.
                                    lbl_NumberOfMeasuredValues.Text = iExpectedDataFromDataStorageModul.ToString

                                    ' Decode the status bits
                                    Dim ulStatusBits As ULong = Convert.ToUInt64(sFSP017_DataStorageStatus_Data.Substring(3, 1), 16)
                                    ' The fourth reply character is read as a nibble: bit 2 is
                                    ' shown as trigger detected, bit 1 as read complete and bit 0
                                    ' as write complete. For example "6" (0110) checks trigger
                                    ' detected and read complete. These radio buttons are the
                                    ' status that the check states test later.
                                    rdo_FSP017_TriggerConditionDetected.Checked = mod_Functions_CheckIfSpecificBitIsSet(ulStatusBits, 2)
                                    rdo_FSP017_ReadComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(ulStatusBits, 1)
                                    rdo_FSP017_WriteComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(ulStatusBits, 0)

                                    ' Returns to the state the caller stored before starting the
                                    ' status read.
                                    iADCCalibrationState = iADCCalibrationNextState

                                Else

                                    iSomethingWentWrongTimer += 1

                                End If

                            ' Reads the current data storage configuration, so the writes that
                            ' follow can change single bits and keep the rest.
                            Case enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead

                                sFSP018_DataStorageCfg_Data = String.Empty
                                iSomethingWentWrongTimer = 0

                                ' Request the data storage configuration
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.mDataStorageCfg_Wait

                            Case enum_ADCCalibrationState.mDataStorageCfg_Wait

                                If sFSP018_DataStorageCfg_Data <> String.Empty Then

                                    ' With bJustReadSettings set, only the configuration is
                                    ' fetched and the run ends. The flag is cleared so the next
                                    ' run goes through the full sequence.
                                    If bJustReadSettings Then

                                        bJustReadSettings = False
                                        iADCCalibrationState = enum_ADCCalibrationState.mEndX

                                    Else

                                        ' Otherwise the configuration is rewritten with the
                                        ' selected data source, and the reset bit is pulsed next.
                                        iADCCalibrationState = enum_ADCCalibrationState.mDataStorageCfg_SetDataSource
                                        iADCCalibrationNextState = enum_ADCCalibrationState.mDataStorageCfg_Reset_Set

                                    End If

                                Else

                                    iSomethingWentWrongTimer += 1

                                End If

                            ' Writes the configuration with the data source from
                            ' imxcDataSource_SelectedIndex. mEnd_ResetDataStorageCfg also uses
                            ' this state to put the configuration back after a cancel or abort;
                            ' iADCCalibrationNextState decides where to go afterwards.
                            Case enum_ADCCalibrationState.mDataStorageCfg_SetDataSource

                                If sFSP018_DataStorageCfg_Data = String.Empty Then sFSP018_DataStorageCfg_Data = "0"

                                Dim ulDataStorageCfg As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                ' Inverted, this mask keeps bits 1 to 3, 5 to 7, 9 to 11 and 48 to
                                ' 63. It clears the reset bit 0, the read bit 4, the trigger bit 8
                                ' and bits 12 to 47; the data source then goes into bits 44 to 47.
                                Dim ulClearMask As ULong = Convert.ToUInt64("FFFFFFFFF111", 16)
                                Dim ulDataSource As ULong = 0

                                ' Set the data source
                                ulDataSource = Convert.ToUInt64(imxcDataSource_SelectedIndex) << 44
                                ' Example: configuration "000000000112" (bits 1, 4 and 8) keeps
                                ' only 0x002. With source index 3 the OR adds 3 << 44, giving
                                ' 300000000002 hex, which is written back as 12 hex digits.
                                ulDataStorageCfg = ulDataStorageCfg And Not ulClearMask
                                ulDataStorageCfg = ulDataStorageCfg Or ulDataSource

                                ' The result is kept in sFSP018_DataStorageCfg_Data, so the
                                ' bit-setting states that follow start from the value just
                                ' written.
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulDataStorageCfg), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iADCCalibrationState = iADCCalibrationNextState

                            ' Pulses the reset bit (bit 0). This write sets it, and
                            ' mDataStorageCfg_Reset_Clear writes it cleared again on the next
                            ' executed tick.
                            Case enum_ADCCalibrationState.mDataStorageCfg_Reset_Set

                                ' Set the reset bit
                                Dim ulDataStorageCfg As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("1", 16)
                                ulDataStorageCfg = ulDataStorageCfg Or ulBitMask

                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulDataStorageCfg), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iADCCalibrationState = enum_ADCCalibrationState.mDataStorageCfg_Reset_Clear

                            Case enum_ADCCalibrationState.mDataStorageCfg_Reset_Clear

                                ' Clear the reset bit
                                Dim ulDataStorageCfg As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("1", 16)
                                ulDataStorageCfg = ulDataStorageCfg And Not ulBitMask

                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulDataStorageCfg), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                ' After the reset pulse the status is read and checked until
                                ' trigger detected, read complete and write complete are all
                                ' clear.
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                iADCCalibrationNextState = enum_ADCCalibrationState.mDataStorageStatus_CheckCleared

                            ' Tests the radio buttons filled by the last status read. If any of
                            ' the three is still set, the status is read again, looping until all
                            ' are clear.
                            Case enum_ADCCalibrationState.mDataStorageStatus_CheckCleared

                                ' All status bits have to be cleared
                                If Not rdo_FSP017_TriggerConditionDetected.Checked And Not rdo_FSP017_ReadComplete.Checked And Not rdo_FSP017_WriteComplete.Checked Then

                                    iADCCalibrationState = enum_ADCCalibrationState.mDataStorageCfg_Trigger_Set

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mDataStorageStatus_CheckCleared

                                End If

                            ' Sets the trigger bit (bit 8, mask 100 hex) to start a recording,
                            ' then polls the status until trigger detected is reported.
                            Case enum_ADCCalibrationState.mDataStorageCfg_Trigger_Set

                                ' Set the trigger bit
                                Dim ulDataStorageCfg As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("100", 16)
                                ulDataStorageCfg = ulDataStorageCfg Or ulBitMask

                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulDataStorageCfg), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                iADCCalibrationNextState = enum_ADCCalibrationState.mDataStorageStatus_CheckTriggerDetected

                            ' Polls until the status reports trigger detected; each round repeats
                            ' the status read.
                            Case enum_ADCCalibrationState.mDataStorageStatus_CheckTriggerDetected

                                If rdo_FSP017_TriggerConditionDetected.Checked Then

                                    iADCCalibrationState = enum_ADCCalibrationState.mDataStorageCfg_Trigger_Clear

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mDataStorageStatus_CheckTriggerDetected

                                End If

                            ' Clears the trigger bit once the trigger has been seen, then polls
                            ' until write complete is reported.
                            Case enum_ADCCalibrationState.mDataStorageCfg_Trigger_Clear

                                ' Clear the trigger bit
                                Dim ulDataStorageCfg As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("100", 16)
                                ulDataStorageCfg = ulDataStorageCfg And Not ulBitMask

                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulDataStorageCfg), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                iADCCalibrationNextState = enum_ADCCalibrationState.mDataStorageStatus_CheckWriteComplete

                            ' Polls until the status reports write complete, after which the
                            ' stored samples are read out.
                            Case enum_ADCCalibrationState.mDataStorageStatus_CheckWriteComplete

                                If rdo_FSP017_WriteComplete.Checked Then

                                    iADCCalibrationState = enum_ADCCalibrationState.mDataStorageCfg_Read_Set

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mDataStorageStatus_CheckWriteComplete

                                End If

                            ' Sets the read bit (bit 4, mask 10 hex). The bit stays set in the
                            ' string until mDataStorageCfg_SetDataSource clears it on a later
                            ' configuration pass.
                            Case enum_ADCCalibrationState.mDataStorageCfg_Read_Set

                                ' Set the read bit
                                Dim ulDataStorageCfg As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("10", 16)
                                ulDataStorageCfg = ulDataStorageCfg Or ulBitMask

                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulDataStorageCfg), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iADCCalibrationState = enum_ADCCalibrationState.mHighSpeedStream_Request

                            ' Starts the synchronized high speed stream on address 0/0, passing
                            ' this control's USI number as two hex digits.
                            Case enum_ADCCalibrationState.mHighSpeedStream_Request

                                ' Start the high speed stream for this USI
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP225_SW_HighSpeedStream_Synchronized", mod_Convert_LongToHexString(Convert.ToInt64(iParentUSINr), 2)))
                                iADCCalibrationState = enum_ADCCalibrationState.mHighSpeedStream_Read

                            ' Empties the stream buffer before the read, so mHighSpeedStream_Wait
                            ' can tell when the data has arrived. It also doubles the timeout
                            ' limit because the stream reply takes longer.
                            Case enum_ADCCalibrationState.mHighSpeedStream_Read

                                sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = String.Empty

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP225_SW_HighSpeedStream_Synchronized", ""))

                                ' Reading the stream takes longer
                                iSomethingWrongTimerMax <<= 1
                                iSomethingWentWrongTimer = 0
                                iADCCalibrationState = enum_ADCCalibrationState.mHighSpeedStream_Wait

                            Case enum_ADCCalibrationState.mHighSpeedStream_Wait

                                If sMFU_FSP225_SWHighSpeedStreamSynchronized_Data <> String.Empty Then

                                    ' Undoes the doubling from mHighSpeedStream_Read. For example,
                                    ' a limit of 10 is 20 during the stream wait and 10 again
                                    ' after it.
                                    iSomethingWrongTimerMax >>= 1
                                    iSomethingWentWrongTimer = 0
                                    ' Continues at the decode state the caller chose when it
                                    ' started the measurement.
                                    iADCCalibrationState = iADCCalibrationDecodeState

                                Else

                                    iSomethingWentWrongTimer += 1

                                End If

                            ' First calibration step after the module checks. It applies the
                            ' average determination setting, clears the four result lists and
                            ' calls the offset and gain reset handler before the first
                            ' measurement.
                            Case enum_ADCCalibrationState.mADCCalibration_ReadADCResults_NotUsed_Done

                                f_SetAverageDetermination(Nothing, Nothing)
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_ClearLists

                            Case enum_ADCCalibrationState.mADCCalibration_ClearLists

                                lst_lADCOffsetBEFORECalibration.Clear()
                                lst_lADCGainBEFORECalibration.Clear()
                                lst_lADCOffsetAFTERCalibration.Clear()
                                lst_lADCGainAFTERCalibration.Clear()
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_ResetOffsetAndGain

                            Case enum_ADCCalibrationState.mADCCalibration_ResetOffsetAndGain

                                btn_ResetOffsetAndGain_Click(Nothing, Nothing)
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Prompt

                            ' Starts the first pass. bSecondMeasurementRun decides, in the decode
                            ' and graph states, whether samples go to the BEFORE or AFTER lists
                            ' and which step follows.
                            Case enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Prompt

                                bSecondMeasurementRun = False

                                ' Disable timer
                                Timer100ms.Enabled = False

                                ' The timer is stopped while the modal prompt is open. A Windows
                                ' Forms timer keeps ticking during a modal dialog and would
                                ' otherwise re-enter this handler in the same state. The button
                                ' chosen sets the next state before the timer restarts.
                                If ShowMessage.ShowMessage.ShowMsg("Please connect a 50 Ohms resistor between the ADC input [" & lbl_MeasurungChannel.Text & "] and GND.",
                                                                   "Click CONTINUE.",
                                                                   ShowMsgImage.mExclamation,
                                                                   ShowMsgButtons.mOKCancel,
                                                                   ShowMsgDefaultButton.mNone,
                                                                   "Offset measurement",
                                                                   "Microsoft Sans Serif",
                                                                   8) = DialogResult.OK Then

                                    ' OK starts the shared read-out: status read, configuration
                                    ' read and the arming sequence, with the samples decoded in
                                    ' mADCCalibration_OffsetMeasurement_Decode. Cancel restores
                                    ' the data storage configuration before the run ends.
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Decode

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                                End If

                                ' Enable timer
                                Timer100ms.Enabled = True

                            ' Sums the selected channel over every complete 16-character sample in
                            ' the stream and stores each value in the list for the current pass.
                            ' Characters left after the last full sample stay in the buffer.
                            Case enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Decode

                                lADCOffset = 0

                                ' Extract the values of the used channel
                                Do While sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length >= 16

                                    ' Takes the first sample and removes it from the buffer, so
                                    ' the loop consumes the stream from the front.
                                    Dim sSample As String = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 16)
                                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(16, sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 16)

                                    ' Each sample holds four 4-digit hex channel values, and
                                    ' i_DataChannelToBeUsed (1 to 4) picks one. Appending twelve
                                    ' zeros puts those digits in the top 16 bits of a 64-bit
                                    ' value, so the arithmetic shift right by 48 sign-extends
                                    ' them: "FFFE" gives -2 and "7FFF" gives 32767.
                                    Dim lValue As Long = Convert.ToInt64(sSample.Substring((i_DataChannelToBeUsed - 1) * 4, 4) & "000000000000", 16) >> 48
                                    lADCOffset = lADCOffset + lValue

                                    If Not bSecondMeasurementRun Then
                                        lst_lADCOffsetBEFORECalibration.Add(lValue)
                                    Else
                                        lst_lADCOffsetAFTERCalibration.Add(lValue)
                                    End If

                                Loop

                                ' Average
                                lADCOffset = Convert.ToInt64(lADCOffset / iExpectedDataFromDataStorageModul)

                                ' The average above divides by the sample count from the status
                                ' read, not by the number of samples decoded here. Convert.ToInt64
                                ' rounds the double to the nearest even value, e.g. a sum of -2560
                                ' over 1024 samples is -2.5, which becomes -2. The first pass then
                                ' shows and writes the offset; the second pass only plots it. Both
                                ' read the status once more first.
                                If Not bSecondMeasurementRun Then

                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Show

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Graph

                                End If

                            ' Scales the averaged raw value by cdADC_LSB and shows it negated,
                            ' matching the negated raw value written to the module next.
                            Case enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Show

                                dADCOffset = Convert.ToDouble(lADCOffset * cdADC_LSB)
                                mod_Functions_FormatAndColorTextBox(tbo_CurrentOffset, dADCOffset * -1, Color.Black, Color.Blue, "00.000000", String.Empty)
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Write

                            Case enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Write

                                ' The payload is iGainResolution as four hex digits followed by
                                ' the negated average offset as four hex digits, both written to
                                ' sFSPxxx_ADCCalibrationGAIN_OFFSET of this module.
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN_OFFSET, iGainResolution.ToString("X4") & mod_Convert_LongToHexString(lADCOffset * -1L, 4)))
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Graph

                            ' The graph index depends on the pass: 0 after the first offset
                            ' measurement, 2 after the second. After the second, the run goes on
                            ' to the second gain measurement.
                            Case enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Graph

                                If Not bSecondMeasurementRun Then

                                    GenerateADCCalibrationResultGraph(0)
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Prompt

                                Else

                                    GenerateADCCalibrationResultGraph(2)
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_SecondGainMeasurement_Prompt

                                End If

                            Case enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Prompt

                                ' Disable timer
                                Timer100ms.Enabled = False

                                ' Asks for the reference voltage typed in tbo_ReferenceVoltage;
                                ' the decode state uses the same text to compute the expected raw
                                ' value.
                                If ShowMessage.ShowMessage.ShowMsg("Please connect a " & tbo_ReferenceVoltage.Text & " volts reference to the ADC input [" & lbl_MeasurungChannel.Text & "].",
                                                                   "Click CONTINUE.",
                                                                   ShowMsgImage.mExclamation,
                                                                   ShowMsgButtons.mOKCancel,
                                                                   ShowMsgDefaultButton.mNone,
                                                                   "Gain measurement",
                                                                   "Microsoft Sans Serif",
                                                                   8) = DialogResult.OK Then

                                    ' Same read-out as the offset measurement, but decoded by
                                    ' mADCCalibration_GainMeasurement_Decode.
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Decode

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                                End If

                                ' Enable timer
                                Timer100ms.Enabled = True

                            Case enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Decode

                                Dim lValue As Long
                                Dim sSample As String
                                ' Expected raw value for the reference: the voltage divided by 10
                                ' and scaled to 32767. So 5 V gives 16383.5 and 10 V gives 32767.
                                Dim dExpectedValue As Double = mod_Convert_StringToDouble(tbo_ReferenceVoltage.Text) / 10 * 32767

                                lADCGain = 0

                                ' Extract the values of the used channel
                                Do While sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length >= 16

                                    sSample = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 16)
                                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(16, sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 16)

                                    ' Decoded the same way as in the offset decode: one 16-bit
                                    ' signed value of the selected channel per sample.
                                    lValue = Convert.ToInt64(sSample.Substring((i_DataChannelToBeUsed - 1) * 4, 4) & "000000000000", 16) >> 48

                                    ' In a measure-only run the values are only collected for the
                                    ' graph. Otherwise they go to the list for the current pass
                                    ' and into the sum.
                                    If Not bJustMeassureValuesDontCalibrate Then

                                        If Not bSecondMeasurementRun Then
                                            lst_lADCGainBEFORECalibration.Add(lValue)
                                        Else
                                            lst_lADCGainAFTERCalibration.Add(lValue)
                                        End If

                                        lADCGain += lValue

                                    Else

                                        lst_lADCMeassuredValues.Add(lValue)

                                    End If

                                Loop

                                If Not bJustMeassureValuesDontCalibrate Then

                                    ' A zero sum leaves no mean to divide by, so the run ends
                                    ' through the data storage reset instead.
                                    If lADCGain = 0 Then

                                        iADCCalibrationState = enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                                    Else

                                        ' Calculate the gain
                                        lADCGain = Convert.ToInt64(dExpectedValue / (Convert.ToDouble(lADCGain) / Convert.ToDouble(iExpectedDataFromDataStorageModul)) * Convert.ToDouble(iGainResolution))
                                        ' The gain above is the expected value divided by the mean
                                        ' sample, scaled by iGainResolution and rounded. With 5 V,
                                        ' an expected 16383.5 over a mean of 16000 gives a ratio
                                        ' of about 1.024. dADCGain is taken from this value before
                                        ' the limits below are applied.
                                        dADCGain = Convert.ToDouble(lADCGain / iGainResolution)

                                        ' Limit the gain
                                        If lADCGain > 65535 Then lADCGain = 65535
                                        ' The written gain word is held to the 16-bit range 0 to
                                        ' 65535.
                                        If lADCGain < 0 Then lADCGain = 0

                                        ' The first pass shows and writes the gain; the second
                                        ' pass only plots it. Both read the status once more
                                        ' first.
                                        If Not bSecondMeasurementRun Then

                                            iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                            iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Show

                                        Else

                                            iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                            iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Graph

                                        End If

                                    End If

                                Else

                                    ' Measure-only branch: the collected values are plotted with
                                    ' graph index 4 and the run ends without writing anything.
                                    GenerateADCCalibrationResultGraph(4)
                                    iADCCalibrationState = enum_ADCCalibrationState.mEndX

                                End If

                            Case enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Show

                                ' The text shown here is what mADCCalibration_CheckTolerances
                                ' later reads back to judge the gain.
                                mod_Functions_FormatAndColorTextBox(tbo_CurrentGain, dADCGain, Color.Black, Color.Blue, "00.000000", "")
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Write

                            Case enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Write

                                ' Writes through mod_Events_WriteIntoUSBSendBuffer rather than the
                                ' event. The gain is formatted as hex, padded to eight digits and
                                ' its last four kept: 4195 gives "1063" and 65535 gives "FFFF".
                                ' The negated offset from the first pass follows as four hex
                                ' digits.
                                mod_Events_WriteIntoUSBSendBuffer("WR",
                                                                  iParentUSINr,
                                                                  iParentModuleNr,
                                                                  sFSPxxx_ADCCalibrationGAIN_OFFSET,
                                                                  mod_Functions_StringRight("00000000" & Convert.ToInt64(lADCGain).ToString("X"), 8).Substring(4, 4) & mod_Convert_LongToHexString(lADCOffset * -1L, 4))
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Graph

                            ' The graph index is 1 after the first gain measurement and 3 after
                            ' the second. After the second, the run goes on to the tolerance
                            ' check.
                            Case enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Graph

                                If Not bSecondMeasurementRun Then

                                    GenerateADCCalibrationResultGraph(1)
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_SecondOffsetMeasurement_Prompt

                                Else

                                    GenerateADCCalibrationResultGraph(3)
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_CheckTolerances

                                End If

                            Case enum_ADCCalibrationState.mADCCalibration_SecondOffsetMeasurement_Prompt

                                ' Starts the verification pass. With offset and gain already
                                ' written, the same two measurements are repeated. Their samples
                                ' go to the AFTER lists and are plotted but not written again.
                                bSecondMeasurementRun = True

                                ' Disable timer
                                Timer100ms.Enabled = False

                                If ShowMessage.ShowMessage.ShowMsg("Please connect again a 50 Ohms resistor between the ADC input [" & lbl_MeasurungChannel.Text & "] and GND.",
                                                                   "Click CONTINUE.",
                                                                   ShowMsgImage.mExclamation,
                                                                   ShowMsgButtons.mOKCancel,
                                                                   ShowMsgDefaultButton.mNone,
                                                                   "2nd Offset measurement",
                                                                   "Microsoft Sans Serif",
                                                                   8) = DialogResult.OK Then

                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Decode

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                                End If

                                ' Enable timer
                                Timer100ms.Enabled = True

                            ' Counts executed ticks with iTimerWaitStates. Starting from 0, it is
                            ' raised on the first two ticks; on the third it is reset and the
                            ' offset read-out starts.
                            Case enum_ADCCalibrationState.mADCCalibration_SecondOffsetMeasurement_Wait

                                If iTimerWaitStates <= 1 Then

                                    iTimerWaitStates += 1

                                Else

                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.mADCCalibration_OffsetMeasurement_Decode

                                End If

                            Case enum_ADCCalibrationState.mADCCalibration_SecondGainMeasurement_Prompt

                                ' Disable timer
                                Timer100ms.Enabled = False

                                If ShowMessage.ShowMessage.ShowMsg("Please connect again a " & tbo_ReferenceVoltage.Text & " volts reference to the ADC input [" & lbl_MeasurungChannel.Text & "].",
                                                                   "Click CONTINUE.",
                                                                   ShowMsgImage.mExclamation,
                                                                   ShowMsgButtons.mOKCancel,
                                                                   ShowMsgDefaultButton.mNone,
                                                                   "2nd gain measurement",
                                                                   "Microsoft Sans Serif",
                                                                   8) = DialogResult.OK Then

                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Decode

                                Else

                                    iADCCalibrationState = enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                                End If

                                ' Enable timer
                                Timer100ms.Enabled = True

                            ' Same two-tick delay as the offset wait, followed by a read-out
                            ' decoded as a gain measurement.
                            Case enum_ADCCalibrationState.mADCCalibration_SecondGainMeasurement_Wait

                                If iTimerWaitStates <= 1 Then

                                    iTimerWaitStates += 1

                                Else

                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Measure_TriggerOff_Start
                                    iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_MeasurementRequestModuleStatusStartRead
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.mADCCalibration_GainMeasurement_Decode

                                End If

                            ' Judges the values shown in the text boxes. The gain must lie
                            ' strictly between 0.5 and 1.5 and the offset strictly between -0.3
                            ' and 0.3, so a gain of exactly 1.5 already fails. Each box is
                            ' coloured green or coral.
                            Case enum_ADCCalibrationState.mADCCalibration_CheckTolerances

                                ' Check the gain
                                If mod_Convert_StringToDouble(tbo_CurrentGain.Text) >= 1.5 Or mod_Convert_StringToDouble(tbo_CurrentGain.Text) <= 0.5 Then
                                    tbo_CurrentGain.BackColor = ProjectWideConstants.cColorLightCoral
                                Else
                                    tbo_CurrentGain.BackColor = ProjectWideConstants.cColorLightGreen
                                End If

                                ' Check the offset
                                If mod_Convert_StringToDouble(tbo_CurrentOffset.Text) >= 0.3 Or mod_Convert_StringToDouble(tbo_CurrentOffset.Text) <= -0.3 Then
                                    tbo_CurrentOffset.BackColor = ProjectWideConstants.cColorLightCoral
                                Else
                                    tbo_CurrentOffset.BackColor = ProjectWideConstants.cColorLightGreen
                                End If

                                ' The colours set above serve as the pass or fail result; either
                                ' one failing shows the message.
                                If tbo_CurrentGain.BackColor <> ProjectWideConstants.cColorLightGreen Or tbo_CurrentOffset.BackColor <> ProjectWideConstants.cColorLightGreen Then

                                    ' Disable timer
                                    Timer100ms.Enabled = False

                                    ShowMessage.ShowMessage.ShowMsg("The calibration results are outside the tolerances.",
                                                                    ShowMsgImage.mCritical,
                                                                    "Calibration failed",
                                                                    "Microsoft Sans Serif",
                                                                    8)

                                    ' Enable timer
                                    Timer100ms.Enabled = True

                                End If

                                ' The run ends through mADCCalibration_Start whether or not the
                                ' tolerances were met. The data storage configuration is not
                                ' restored on this path.
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Start

                            ' Measure-only run: sets the flag that later states test, empties the
                            ' collected values and then goes through the same Nios and module
                            ' status checks as a calibration.
                            Case enum_ADCCalibrationState.mDataMeasurement_Start

                                bJustMeassureValuesDontCalibrate = True
                                lst_lADCMeassuredValues.Clear()
                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_CheckNiosVersionStart

                            ' Decode state of a measure-only run. It collects every complete
                            ' sample of the selected channel into lst_lADCMeassuredValues, plots
                            ' them with index 4 and ends via mEndX.
                            Case enum_ADCCalibrationState.mExtractingDataAndDoingAction

                                Dim sSample As String

                                ' Extract the values of the used channel
                                Do While sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length >= 16

                                    sSample = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 16)
                                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(16, sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 16)
                                    lst_lADCMeassuredValues.Add(Convert.ToInt64(sSample.Substring((i_DataChannelToBeUsed - 1) * 4, 4) & "000000000000", 16) >> 48)

                                Loop

                                GenerateADCCalibrationResultGraph(4)
                                iADCCalibrationState = enum_ADCCalibrationState.mEndX

                            ' Entered from the timeout check. It names the state that timed out,
                            ' then restores the data storage configuration before the controls are
                            ' re-enabled.
                            Case enum_ADCCalibrationState.mEnd_SomethingWentWrong

                                ' Disable timer
                                Timer100ms.Enabled = False

                                ShowMessage.ShowMessage.ShowMsg("Something went wrong." & vbCrLf &
                                                                "The calibration process is therefore aborted." & vbCrLf &
                                                                "iADCCalibrationState: " & System.Enum.GetName(GetType(enum_ADCCalibrationState), iSomethingWentWrongInADCCalibrationState),
                                                                ShowMsgButtons.mOK,
                                                                "Something went wrong",
                                                                ShowMsgImage.mExclamation)

                                ' The counter is still at or above the limit here. Without this
                                ' reset, the timeout check would abort the clean-up steps on the
                                ' next tick.
                                iSomethingWentWrongTimer = 0
                                iADCCalibrationState = enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                                ' Enable timer
                                Timer100ms.Enabled = True

                            ' Names iSomethingWentWrongInADCCalibrationState, which in this method
                            ' only the timeout check sets, then takes the same clean-up path as a
                            ' timeout.
                            Case enum_ADCCalibrationState.mEnd_StoppedManually

                                ' Disable timer
                                Timer100ms.Enabled = False

                                ShowMessage.ShowMessage.ShowMsg("The data measurement was stopped manually." & vbCrLf &
                                                                "The process is therefore aborted." & vbCrLf &
                                                                "iADCCalibrationState: {" & System.Enum.GetName(GetType(enum_ADCCalibrationState), iSomethingWentWrongInADCCalibrationState) & "}",
                                                                ShowMsgButtons.mOK,
                                                                "Stopped manually",
                                                                ShowMsgImage.mExclamation)

                                ' Enable timer
                                Timer100ms.Enabled = True

                                ' As on the timeout path, the counter is cleared so the clean-up
                                ' steps are not aborted.
                                iSomethingWentWrongTimer = 0
                                iADCCalibrationState = enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                            ' Clean-up: reuses mDataStorageCfg_SetDataSource to write the
                            ' configuration with the reset, read and trigger bits cleared, then
                            ' returns to mADCCalibration_Start.
                            Case enum_ADCCalibrationState.mEnd_ResetDataStorageCfg

                                iADCCalibrationState = enum_ADCCalibrationState.mDataStorageCfg_SetDataSource
                                iADCCalibrationNextState = enum_ADCCalibrationState.mADCCalibration_Start

                            ' Ends a run without touching the data storage configuration.
                            Case enum_ADCCalibrationState.mEndX

                                iADCCalibrationState = enum_ADCCalibrationState.mADCCalibration_Start

                        End Select

#End Region

                    End If

                End If

            Catch ex As Exception

                ' The timer is stopped while the modal error message is open and restarted
                ' afterwards. The state is left as it was, so the failing step runs again on the
                ' next tick.
                Timer100ms.Enabled = False
                ShowMessage.ShowMessage.ShowMsg(ex, "uc_ADCCalibration_16(13)Bits - Timer.Tick", ShowMsgImage.mCritical)
                Timer100ms.Enabled = True

            End Try

        End Sub

#End Region

#End Region

    End Class
End Namespace
