' Runs a 24-bit ADC calibration or a plain measurement, and can store the resulting gain and
' offset in module flash, all from one periodic timer handler. On each tick that is allowed to
' run, three state machines step in a fixed order: flash programming, the per-register write
' sequence that flash programming hands work to, and ADC calibration and reading. They pass work
' along through shared fields. The flash machine starts the write machine and waits for
' bContentIsWritten, and the calibration machine starts the flash machine and waits for
' bProgrammingProcessHasEnded. Requests go out as "RD"/"WR" commands through
' evt_WriteIntoUSBSendBuffer, and waiting states poll reply flags and strings that are cleared
' just before each request. A shared tick counter, iSomethingWentWrongTimer, acts as a watchdog
' that forces an abort when a wait lasts too long.
Imports System.Threading
Imports ShowMessage.ShowMessage
Imports ZedGraph
Imports System.IO
Imports ACU_Controls


Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fires on the Windows Forms timer, so every step below runs on the UI thread, one state per
    ''' machine per tick. The whole body sits in one Try block. On any exception the state variables
    ''' keep the values they had when it was thrown, and the next permitted tick resumes at that
    ''' same step. Examples are an unexpected parent type, a reply string that is not hex, or a
    ''' progress value out of range.
    ''' </summary>
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

        Try

            ' All three conditions must hold or the tick does nothing at all. In that case even
            ' the throttle counter below stays unchanged, so throttling only counts ticks taken
            ' while the device is open, no MFU flash programming is active and no parameters are
            ' being written into the send buffer.
            If ProjectWideVariables.bFT_DeviceOpen = TRUE And _
              FriendGlobal_bMFUFlashProgrammingActive = FALSE And _
              ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = FALSE Then

                ' Throttles the machines by how full the USB send buffer is. With the buffer
                ' reported 30 percent full, the counter climbs from 0 to 30 over 30 skipped ticks
                ' and the work runs on the 31st tick. With 0 percent it runs on every tick. The
                ' counter resets to 0 each time the work runs.
                If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then

                    iSkipTimerExecutionCounter += 1

                Else

                    ' do the timer stuff not too often because there might exist issues with a full send buffer...
                    iSkipTimerExecutionCounter = 0

                    ' DirectCast throws an InvalidCastException if the control is not hosted in a
                    ' TabPage inside a TabControl. The Catch block then reports it on every
                    ' permitted tick, because nothing here changes state.
                    Dim tabpgParent As TabPage = DirectCast(Me.Parent, TabPage)
                    Dim tbcParent As TabControl = DirectCast(tabpgParent.Parent, TabControl)

                    ' All four tests must pass before any machine advances. The parent tab must be
                    ' selected, the form not minimized and the form the active window, and the
                    ' module attribute word must have bit &H10000 set. While any test fails, every
                    ' machine and the watchdog freeze in place, so a hidden or inactive control
                    ' neither sends requests nor times out.
                    If sParentName = tbcParent.SelectedTab.Name And _
                        Me.ParentForm.WindowState <> FormWindowState.Minimized And _
                        GetActiveWindow() = Me.ParentForm.Handle And _
                        Convert.ToBoolean(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And &H10000) Then
                        ' if this user control is instantiated, the corresponding tabpage of the parent usi is chosen AND
                        ' the programflash tab is visible AND
                        ' the corresponding module is really existing THEN

                        ' safety: in case something wrong happened, leave this routine and reset flags
                        If iSomethingWentWrongTimer >= iSomethingWrongTimerMax Then
                            ' Once the watchdog count reaches its limit, the three current states
                            ' are copied into the snapshot fields, so the error message can name
                            ' the step that stalled. The calibration machine is then forced into
                            ' SomethingWentWrong_Init. The flash and write machines keep their
                            ' states until the abort step that follows resets them.
                            iSomethingWentWrongInProgramFlashWriteContentState = iProgramFlashWriteContentState
                            iSomethingWentWrongInProgFlashState = iProgramFlashState
                            iSomethingWentWrongInADCCalibrationState = iADCCalibrationState
                            ' ClearSynchronizedRegister doubles the limit for the stream wait.
                            ' Tripping inside that wait skips the halving that a successful reply
                            ' would do, so the limit is halved here instead. A limit of 50 becomes
                            ' 100 for the wait and returns to 50 on either exit.
                            If iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WaitTillHighSpeedStreamIsInReadMode Then iSomethingWrongTimerMax = iSomethingWrongTimerMax >> 1
                            iADCCalibrationState = enum_ADCCalibrationState.SomethingWentWrong_Init
                        End If

                        ' [0] progress bar state indicator with try and catch because of resizing!
                        If iProgramFlashWriteContentState <> enum_ProgFlashWriteContentState.stIdle Then

                            ' Only one machine is shown, in priority order: write sequence, then
                            ' flash programming, then calibration. Maximum is the number of names
                            ' in that state enum and Value is the state's integer. The setter
                            ' accepts this only while that integer does not exceed the name count.
                            ' Otherwise it throws and the Catch block reports it.
                            MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ProgFlashWriteContentState)).Length
                            MyOwnProgressBar.Value = iProgramFlashWriteContentState
                            ' The label joins the state name with the watchdog count, for example
                            ' a state name followed by " (3)" while three ticks of waiting have
                            ' built up.
                            MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_ProgFlashWriteContentState), iProgramFlashWriteContentState) & " (" & iSomethingWentWrongTimer.ToString & ")"

                        ElseIf iProgramFlashState <> enum_ProgFlashState.stIdle Then

                            MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ProgFlashState)).Length
                            MyOwnProgressBar.Value = iProgramFlashState
                            MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_ProgFlashState), iProgramFlashState) & " (" & iSomethingWentWrongTimer.ToString & ")"

                        ElseIf iADCCalibrationState <> enum_ADCCalibrationState.ADCCal_Init Then

                            MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ADCCalibrationState)).Length
                            MyOwnProgressBar.Value = iADCCalibrationState
                            MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_ADCCalibrationState), iADCCalibrationState) & " (" & iSomethingWentWrongTimer.ToString & ")"

                        Else

                            ' everything is idle
                            MyOwnProgressBar.Maximum = 100
                            ' With all three machines at rest, the bar is reset to an empty 0 of
                            ' 100 scale.
                            MyOwnProgressBar.Value = 0
                            MyOwnProgressBar.Text = "Idle"

                        End If

                        ' [1] programming state machine

                        Select Case iProgramFlashState

                            ' Parked state. The flash machine leaves it only when the calibration
                            ' machine's save step sets stProgFlash_PrepareProgramming.
                            Case enum_ProgFlashState.stIdle

                            ' Last step of every flash run, whether it succeeded or went through
                            ' stProgFlash_Abort. It re-enables the controls recorded at
                            ' preparation, restores the button caption, and sets
                            ' bProgrammingProcessHasEnded. Setting that flag is what releases the
                            ' calibration machine from
                            ' ADCCal_WaitToPerformActionUntilFlashProgrammingSequenceEnded.
                            Case enum_ProgFlashState.stProgFlash_Init

                                EnableDisableAllControlsExceptOne(True, lstOfEnabledControlsWhenProgrammingStarts, btn_SaveCalibrationResultsInModuleFlash.Name)
                                btn_SaveCalibrationResultsInModuleFlash.Text = "Save calibration results in module flash"

                                bProgrammingProcessHasEnded = TRUE

                                iProgramFlashState = enum_ProgFlashState.stIdle

                            Case enum_ProgFlashState.stProgFlash_PrepareProgramming

                                ' Clear empties the list object from the previous run before the
                                ' field is pointed at a freshly built list of the controls enabled
                                ' right now. Every other control is then disabled, and the save
                                ' button is left usable as a cancel button. The snapshot fields
                                ' are zeroed so an abort message cannot show states left over from
                                ' an earlier failure.
                                lstOfEnabledControlsWhenProgrammingStarts.Clear()
                                lstOfEnabledControlsWhenProgrammingStarts = ListOfEnabledControls()
                                EnableDisableAllControlsExceptOne(False, lstOfEnabledControlsWhenProgrammingStarts, btn_SaveCalibrationResultsInModuleFlash.Name)
                                btn_SaveCalibrationResultsInModuleFlash.Text = "Cancel save process"

                                iSomethingWentWrongInProgramFlashWriteContentState = 0
                                iSomethingWentWrongInProgFlashState = 0
                                iSomethingWentWrongInADCCalibrationState = 0

                                ' Every image-generator command is followed by this two-step
                                ' toggle-bit poll. Only when the ready flag comes back does the
                                ' machine jump to iProgramFlashNextState, so the next state must
                                ' always be set together with the jump into the poll.
                                iProgramFlashState = enum_ProgFlashState.stProgFlash_ReadInToggleBitForImageReadiness
                                iProgramFlashNextState = enum_ProgFlashState.stProgFlash_StartProgrammingProcess

                            Case enum_ProgFlashState.stProgFlash_ReadInToggleBitForImageReadiness

                                ' The ready flag is cleared before the status read. A TRUE left
                                ' from the previous poll therefore cannot satisfy the wait, and
                                ' only a reply to this read can set it. The watchdog restarts so
                                ' each poll gets the full timeout.
                                bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = FALSE

                                iSomethingWentWrongTimer = 0

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageStatus, ""))  ' read FlashImageReady flag periodically
                                iProgramFlashState = enum_ProgFlashState.stProgFlash_WaitForToggleBit

                            Case enum_ProgFlashState.stProgFlash_WaitForToggleBit

                                ' Each tick that finds the flag still FALSE adds one to the
                                ' watchdog and goes back to send another read. The machine
                                ' therefore alternates between a read tick and a check tick until
                                ' the flag is set or the watchdog trips.
                                iSomethingWentWrongTimer += 1

                                If bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = TRUE Then

                                    iSomethingWentWrongTimer = 0

                                    iProgramFlashState = iProgramFlashNextState
                                Else
                                    iProgramFlashState = enum_ProgFlashState.stProgFlash_ReadInToggleBitForImageReadiness
                                End If

                            ' The first command of a save resets the image generator with
                            ' "000000". After the ready poll, the write mode follows.
                            Case enum_ProgFlashState.stProgFlash_StartProgrammingProcess

                                ' set the image generator to the beginning
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "000000"))

                                iProgramFlashState = enum_ProgFlashState.stProgFlash_ReadInToggleBitForImageReadiness
                                iProgramFlashNextState = enum_ProgFlashState.stProgFlash_SetWriteDataMode

                            ' Sends the write-data mode command. After the ready poll, the first
                            ' register (gain) is written.
                            Case enum_ProgFlashState.stProgFlash_SetWriteDataMode

                                ' set write mode {write data}
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "000004"))

                                iProgramFlashState = enum_ProgFlashState.stProgFlash_ReadInToggleBitForImageReadiness
                                iProgramFlashNextState = enum_ProgFlashState.stProgFlash_ADCGAIN

                            Case enum_ProgFlashState.stProgFlash_ADCGAIN

                                ' Turns the gain FSP name into a two-hex-digit register number,
                                ' which the write machine places in the middle of each of its
                                ' commands. The write machine runs after this Select in the same
                                ' tick, so its first command goes out in this very tick.
                                sFSPNumberForImageGenerator = mod_Convert_LongToHexString(mod_Convert_FSPStringIntoInteger(sFSPxxx_ADCCalibrationGAIN), 2)

                                ' The completion flag is cleared before the write machine starts.
                                ' Otherwise the wait state would see the TRUE left by the previous
                                ' register and move on at once.
                                bContentIsWritten = FALSE
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_WriteDataMode
                                iProgramFlashState = enum_ProgFlashState.stProgFlash_WaitForContentToBeWritten
                                iProgramFlashNextState = enum_ProgFlashState.stProgFlash_ADCOFFSET

                            Case enum_ProgFlashState.stProgFlash_ADCOFFSET

                                ' Same hand-off as for gain, now for the offset register. Because
                                ' gain's next state points here, gain is always stored before
                                ' offset, and only then does the generator get switched off in
                                ' stProgFlash_AllDone.
                                sFSPNumberForImageGenerator = mod_Convert_LongToHexString(mod_Convert_FSPStringIntoInteger(sFSPxxx_ADCCalibrationOFFSET), 2)

                                bContentIsWritten = FALSE
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_WriteDataMode
                                iProgramFlashState = enum_ProgFlashState.stProgFlash_WaitForContentToBeWritten
                                iProgramFlashNextState = enum_ProgFlashState.stProgFlash_AllDone

                            Case enum_ProgFlashState.stProgFlash_WaitForContentToBeWritten

                                ' Counts the watchdog while the write machine works. The write
                                ' machine also adds to and resets the same counter in its own
                                ' check state, so the count can rise by two in one tick. It falls
                                ' back to 0 every time one of its polls succeeds.
                                iSomethingWentWrongTimer += 1

                                If bContentIsWritten = TRUE Then
                                    iSomethingWentWrongTimer = 0
                                    iProgramFlashState = iProgramFlashNextState
                                End If

                            ' Sends the "000001" mode command. After the ready poll, the generator
                            ' is set back to "000000" in the final step.
                            Case enum_ProgFlashState.stProgFlash_AllDone

                                ' set write mode {NOTHING} - otherwise the FLASH will be overwritten!!!
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "000001"))

                                iProgramFlashState = enum_ProgFlashState.stProgFlash_ReadInToggleBitForImageReadiness
                                iProgramFlashNextState = enum_ProgFlashState.stProgFlash_FinalSetImgGeneratorToZero

                            ' The timer is stopped around every modal message in this handler. A
                            ' modal dialog keeps pumping window messages, so the timer would
                            ' otherwise raise Tick again and re-enter this handler halfway through
                            ' a state. The states named come from the snapshot fields, which are
                            ' zeroed at preparation and filled by the watchdog, not from the
                            ' current states.
                            Case enum_ProgFlashState.stProgFlash_WaitToBeAborted

                                ' stop the timer for the flashing process!
                                Timer100ms.Enabled = FALSE

                                If Convert.ToBoolean(ShowMessage.ShowMessage.ShowMsg("The flashing process was stopped manually." & ControlChars.NewLine & _
                                                                                     "The process is therefore aborted." & ControlChars.NewLine & _
                                                                                     "Please consider: the data is probably not stored completely and/or correctly in the flash." & ControlChars.NewLine & _
                                                                                     "You should repeat the save process!" & ControlChars.NewLine & _
                                                                                     "iProgramFlashState: {" & [Enum].GetName(GetType(enum_ProgFlashState), iSomethingWentWrongInProgFlashState) & "}" & ControlChars.NewLine & _
                                                                                     "iProgramFlashWriteContentState : {" & [Enum].GetName(GetType(enum_ProgFlashWriteContentState), iSomethingWentWrongInProgramFlashWriteContentState) & "}", _
                                                                                     ShowMessage.ShowMsgButtons.OK, _
                                                                                     "Stopped manually", _
                                                                                     ShowMessage.ShowMsgImage.Information)) Then
                                    ' do nothing, just leave it...
                                End If

                                ' activate the timer for the flashing process!
                                Timer100ms.Enabled = TRUE

                                ' After the message has been acknowledged, the flash run is wound
                                ' down through stProgFlash_Abort.
                                iProgramFlashState = enum_ProgFlashState.stProgFlash_Abort

                            ' Parks the write machine and goes through stProgFlash_Init, so an
                            ' aborted save still restores the controls and releases the
                            ' calibration machine's wait.
                            Case enum_ProgFlashState.stProgFlash_Abort

                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stIdle
                                iProgramFlashState = enum_ProgFlashState.stProgFlash_Init

                            ' Runs after the "000001" command and its ready poll. The generator is
                            ' reset, the user is told the image was saved, and the machine returns
                            ' to Init. The reset command is not followed by a ready poll.
                            Case enum_ProgFlashState.stProgFlash_FinalSetImgGeneratorToZero

                                ' set write mode {WRITE DATA} - just to make sure the first step can be executed if every new write process is started !!!
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "000000"))

                                ' stop the timer for the flashing process!
                                Timer100ms.Enabled = FALSE

                                ShowMessage.ShowMessage.ShowMsg("The FSPxx image was successfully saved inside the module non volatile flash memory.", _
                                                                ShowMessage.ShowMsgImage.Error, _
                                                                "Calibration process - User input required", _
                                                                "Microsoft Sans Serif", _
                                                                8)

                                ' activate the timer for the flashing process!
                                Timer100ms.Enabled = TRUE

                                iProgramFlashState = enum_ProgFlashState.stProgFlash_Init

                        End Select

                        ' [1-1] programming state machine for each write sequence

                        Select Case iProgramFlashWriteContentState

                            ' Parked state. The write machine is started only by the flash
                            ' machine's gain and offset steps.
                            Case enum_ProgFlashWriteContentState.stIdle

                            ' Each register is written with three commands of six hex digits:
                            ' "00", then the register number, then a suffix. For register number
                            ' "1A" they are "001A00", "001A02" and "001A00". Each command is
                            ' followed by the shared toggle-bit poll.
                            Case enum_ProgFlashWriteContentState.stProgFlash_WriteDataMode

                                ' set write mode {write next content}
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "00" & sFSPNumberForImageGenerator & "00"))

                                ' iProgramFlashWriteContentNextState records where to resume after
                                ' the poll. It must be set together with the jump into
                                ' stProgFlash_WaitForToggleBits.
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_WaitForToggleBits
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.stProgFlash_LoadLowerDataWord

                            Case enum_ProgFlashWriteContentState.stProgFlash_LoadLowerDataWord

                                ' set write mode {write FSP LOW DATA}
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "00" & sFSPNumberForImageGenerator & "02"))

                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_WaitForToggleBits
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.stProgFlash_LoadHigherDataWord

                            Case enum_ProgFlashWriteContentState.stProgFlash_LoadHigherDataWord

                                ' set write mode {write FSP HIGH DATA}
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "00" & sFSPNumberForImageGenerator & "00"))

                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_WaitForToggleBits
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.stProgFlash_ContentIsWritten

                            ' Resets the watchdog and adds one tick between sending a command and
                            ' sending the first status read.
                            Case enum_ProgFlashWriteContentState.stProgFlash_WaitForToggleBits

                                iSomethingWentWrongTimer = 0

                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_ReadInToggleBitForImageReadiness

                            Case enum_ProgFlashWriteContentState.stProgFlash_ReadInToggleBitForImageReadiness

                                ' Clears the ready flag before each read for the same reason as in
                                ' the flash machine's poll. Only a reply to this read can end the
                                ' wait.
                                bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = FALSE

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageStatus, ""))  ' read FlashImageReady flag periodically
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_CheckToggleBitForImageReadinessAndWait

                            Case enum_ProgFlashWriteContentState.stProgFlash_CheckToggleBitForImageReadinessAndWait

                                ' Each unready tick adds one to the shared watchdog and goes back
                                ' to read again. A successful poll resets the count and continues
                                ' at the recorded next step.
                                iSomethingWentWrongTimer += 1

                                If bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = TRUE Then
                                    iSomethingWentWrongTimer = 0

                                    iProgramFlashWriteContentState = iProgramFlashWriteContentNextState
                                Else
                                    iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stProgFlash_ReadInToggleBitForImageReadiness
                                End If

                            ' Reports completion to the flash machine and parks itself. The flash
                            ' machine sees bContentIsWritten on the next tick, because its Select
                            ' has already run in this one.
                            Case enum_ProgFlashWriteContentState.stProgFlash_ContentIsWritten

                                bContentIsWritten = TRUE

                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stIdle
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.stIdle

                        End Select

                        ' [2] reading state machine
                        Select Case iADCCalibrationState

                            ' The idle state also serves as a live view. While the box is checked,
                            ' each permitted tick requests a fresh ADCFAVResult read. The labels
                            ' show dMainADCValue as it stood when the tick began, so the display
                            ' lags one reply behind the request.
                            Case enum_ADCCalibrationState.ADCCal_Init

                                If chk_ADCCalibrationLiveView.Checked = TRUE Then

                                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCFAVResult, ""))

                                    ' Wraps to 0 instead of overflowing. An Integer overflow would
                                    ' raise an OverflowException into the Catch block on every
                                    ' tick.
                                    If iCalcAverageADCValueCounter < Int32.MaxValue Then
                                        iCalcAverageADCValueCounter += 1
                                    Else
                                        iCalcAverageADCValueCounter = 0
                                    End If

                                    ' While the counter is 1 to 4, min and max are both forced to
                                    ' the current reading, so the first readings after a wrap or
                                    ' reset do not widen the range. From the fifth reading on they
                                    ' only grow apart. Readings of 1.000001 and 1.000003 would
                                    ' give a span of 0.000002.
                                    If iCalcAverageADCValueCounter < 5 Then
                                        dCalcAverageADCValueMaxValue = dMainADCValue
                                        dCalcAverageADCValueMinValue = dMainADCValue
                                    Else
                                        If dCalcAverageADCValueMaxValue < dMainADCValue Then dCalcAverageADCValueMaxValue = dMainADCValue
                                        If dCalcAverageADCValueMinValue > dMainADCValue Then dCalcAverageADCValueMinValue = dMainADCValue
                                    End If

                                    mod_Functions_FormatAndColorLabel(lbl_CalCurrentADCValue,
  dMainADCValue,
  Color.Black, Color.Blue, "00.000000", "V")
                                    mod_Functions_FormatAndColorLabel(lbl_CalADCMaxValue,
dCalcAverageADCValueMaxValue,
Color.Black, Color.Blue, "00.000000", "V")
                                    mod_Functions_FormatAndColorLabel(lbl_CalADCMinValue,
dCalcAverageADCValueMinValue,
Color.Black, Color.Blue, "00.000000", "V")

                                    ' The span is shown twice. First it is multiplied by 1,000,000
                                    ' and formatted as "000" microvolts, so 0.000012 V shows as
                                    ' "012µV". Then it is divided by cdLTC2380LSB_24Bits22V to
                                    ' give a count of ADC steps.
                                    dCalcAverageADCValueDifference = dCalcAverageADCValueMaxValue - dCalcAverageADCValueMinValue

                                    lbl_CalAccuracy.Text = (dCalcAverageADCValueDifference * 1000000).ToString("000") & "µV " & (dCalcAverageADCValueDifference / cdLTC2380LSB_24Bits22V).ToString("0.0") & " lsb"
                                    lbl_CalNmbOfMeasValues.Text = iCalcAverageADCValueCounter.ToString("0")

                                Else

                                    ' With live view off, the five labels show dashes and the min
                                    ' and max values stop updating.
                                    lbl_CalCurrentADCValue.Text = " - - - "
                                    lbl_CalADCMaxValue.Text = " - - - "
                                    lbl_CalADCMinValue.Text = " - - - "
                                    lbl_CalAccuracy.Text = " - - - "
                                    lbl_CalNmbOfMeasValues.Text = " - - - "

                                End If

                            ' Common end of both calibration and just-measure runs, and the target
                            ' of FinalState, Abort and a failed evaluation. Relays are released
                            ' only in automatic mode, so manual wiring is left alone. The controls
                            ' recorded when the run started are re-enabled, the matching end event
                            ' is raised, and the just-measure flag is cleared so the next run
                            ' calibrates by default.
                            Case enum_ADCCalibrationState.ADCCal_StopADCCalibration

                                If chk_CalibrateManually.Checked = FALSE Then
                                    ' release all relays
                                    SwitchRelais(FALSE)
                                End If
                                EnableDisableAllControlsExceptOne(TRUE, lstOfEnabledControlsWhenCalibrationStarts, btn_StartStopCalibration.Name)
                                btn_StartStopCalibration.Text = "Start calibration"

                                If bJustMeassureValuesDontCalibrate = FALSE Then
                                    RaiseEvent evt_uc_StartOrEndOfCalibrationDetected(Me, New MyGenericEventArgs(FALSE, 0, String.Empty, Nothing))
                                Else
                                    RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(FALSE, 0, String.Empty, Nothing))
                                    bJustMeassureValuesDontCalibrate = FALSE
                                End If

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Init

                            ' Each run starts by reading the Nios software version from address
                            ' 0,0 rather than from the parent USI and module. The received flag is
                            ' cleared first, so only the reply to this read can move the next
                            ' state on.
                            Case enum_ADCCalibrationState.ADCCal_FSP250_Check_NiosSW_Version

                                iSomethingWentWrongTimer = 0

                                ProjectWideVariables.bFSP250_NiosII_SW_Version_Received = FALSE

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP250_NIOS_SW_Version", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WaitTilNiosVersionHasBeenRead

                            Case enum_ADCCalibrationState.ADCCal_WaitTilNiosVersionHasBeenRead

                                ' The version must be at least 7.00007. A lower version ends the
                                ' run through FinalState after a message. Every tick without a
                                ' reply counts toward the watchdog.
                                If ProjectWideVariables.bFSP250_NiosII_SW_Version_Received = TRUE Then
                                    If ProjectWideVariables.dNiosII_SW_Version >= 7.00007 Then
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FSP001_WaitUnitOff
                                    Else
                                        ' stop the timer for the text string sending and receive process!
                                        Timer100ms.Enabled = FALSE

                                        ShowMessage.ShowMessage.ShowMsg("The current Nios software version is " & ProjectWideVariables.dNiosII_SW_Version.ToString & "." & ControlChars.NewLine & _
                                                                        "At least Nios version 7.00007 is required for the DataStorage function.", _
                                                                        ShowMessage.ShowMsgImage.Error, _
                                                                        "Nios software version doesn't fit", _
                                                                        "Microsoft Sans Serif", _
                                                                        8)
                                        ' activate the timer for the text string sending and receive process!
                                        Timer100ms.Enabled = TRUE

                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FinalState
                                    End If
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            ' Records and disables the user's enabled controls before any hardware
                            ' step, leaving only the start/stop button usable. The status string
                            ' is emptied so that only a reply to the FSP001 read issued here can
                            ' fill it.
                            Case enum_ADCCalibrationState.ADCCal_FSP001_WaitUnitOff

                                lstOfEnabledControlsWhenCalibrationStarts.Clear()
                                lstOfEnabledControlsWhenCalibrationStarts = ListOfEnabledControls()
                                EnableDisableAllControlsExceptOne(False, lstOfEnabledControlsWhenCalibrationStarts, btn_StartStopCalibration.Name)
                                btn_StartStopCalibration.Text = "Stop calibration"

                                sMFU_FSP001_ModuleStatus_Data = String.Empty

                                iSomethingWentWrongTimer = 0

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WaitFSP001ModuleDataHasBeenRead

                            Case enum_ADCCalibrationState.ADCCal_WaitFSP001ModuleDataHasBeenRead

                                ' The reply is parsed as hex into a 64-bit value, and a string
                                ' that is not hex throws into the Catch block. If bit 21 is set,
                                ' the run ends with the not-local message. Otherwise the nibble
                                ' extracted at position 16 must equal 2 for the run to continue.
                                If sMFU_FSP001_ModuleStatus_Data <> String.Empty Then
                                    ' are we in local mode?
                                    Dim lFSP001_Data As ULong = Convert.ToUInt64(sMFU_FSP001_ModuleStatus_Data, 16)    ' convert the data to long to extract the value...
                                    If mod_Functions_CheckIfSpecificBitIsSet(lFSP001_Data, 21) Then
                                        ' stop the timer for the text string sending and receive process!
                                        Timer100ms.Enabled = FALSE

                                        ShowMessage.ShowMessage.ShowMsg("The MFU must be switched to 'Local'.", _
                                                                        ShowMessage.ShowMsgImage.Error, _
                                                                        "MFU is NOT in local mode", _
                                                                        "Microsoft Sans Serif", _
                                                                        8)
                                        ' activate the timer for the text string sending and receive process!
                                        Timer100ms.Enabled = TRUE

                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FinalState
                                    Else
                                        Dim iResultStateOfNibble As Integer = mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lFSP001_Data, 16)
                                        Select Case iResultStateOfNibble
                                            Case 2

                                                ' A calibration goes through its own setup steps. A
                                                ' just-measure run goes straight into the
                                                ' measurement pipeline: status read, then
                                                ' configuration read and write, then stream read,
                                                ' decoded by the just-measure decoder.
                                                If bJustMeassureValuesDontCalibrate = FALSE Then
                                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_StartADCCalibration_Init
                                                Else
                                                    ' first clear previous measured values
                                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreGainMeasurement_JustMeasureValue
                                                End If

                                            ' Any other nibble value ends the run through
                                            ' FinalState after a message, so nothing is measured.
                                            Case Else

                                                ' stop the timer for the text string sending and receive process!
                                                Timer100ms.Enabled = FALSE

                                                ShowMessage.ShowMessage.ShowMsg("The MFU does not receive a valid {Unit OFF} status.", _
                                                                                ShowMessage.ShowMsgImage.Error, _
                                                                                "Incorrect device status", _
                                                                                "Microsoft Sans Serif", _
                                                                                8)
                                                ' activate the timer for the text string sending and receive process!
                                                Timer100ms.Enabled = TRUE

                                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FinalState
                                        End Select
                                    End If
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            ' Reads the PSU CPU status from address 0,0. The received flag is
                            ' cleared first so the wait below only reacts to this read's reply.
                            Case enum_ADCCalibrationState.ADCCal_FSP242_ReadPSUCPUStatus

                                iSomethingWentWrongTimer = 0

                                ProjectWideVariables.bFSP242_CPUStatus_Received = FALSE

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP242_SW_CPU_Status", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FSP242_WaitPSUCPUStatusHasBeenRead

                            ' When the reply reports the PSU as on, the user is warned and the run
                            ' ends through FinalState. Each tick without a reply counts toward the
                            ' watchdog.
                            Case enum_ADCCalibrationState.ADCCal_FSP242_WaitPSUCPUStatusHasBeenRead

                                ' wait until data has been received and is ready to be decoded
                                If ProjectWideVariables.bFSP242_CPUStatus_Received = TRUE Then
                                    ' is the PSU switches off?
                                    If ProjectWideVariables.bFSP242_CPUStatus_PSU_IsOn = TRUE Then
                                        ' stop the timer for the text string sending and receive process!
                                        Timer100ms.Enabled = FALSE

                                        ShowMessage.ShowMessage.ShowMsg("The power supply is switched ON and NO data can be loaded from DataStorage in this state." & ControlChars.NewLine & _
                                                                        "Switch the power supply OFF.", _
                                                                        ShowMessage.ShowMsgImage.Warning, _
                                                                        "PSU is switched ON", _
                                                                        "Microsoft Sans Serif", _
                                                                        8)
                                        ' activate the timer for the text string sending and receive process!
                                        Timer100ms.Enabled = TRUE

                                        ' go to beginning state
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FinalState
                                    End If
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            ' Every stream measurement, and every poll loop in the configuration
                            ' sequence, passes through this status read. After the reply, the
                            ' machine jumps to whatever iADCCalibrationNextState the caller set.
                            ' This step also restarts the watchdog, so it limits how long one
                            ' reply may take, not how long a poll loop may run.
                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init

                                sFSP017_DataStorageStatus_Data = String.Empty

                                iSomethingWentWrongTimer = 0

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP017_DataStorageStatus", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WaitTilDataStorageStatusHasBeenRead

                            Case enum_ADCCalibrationState.ADCCal_WaitTilDataStorageStatusHasBeenRead


                                ' The first two hex digits give the shift for the expected number
                                ' of data points. A status of "05..." gives 1 shifted left by 5,
                                ' which is 32. That count is later the divisor for the averages. A
                                ' shift of 31 gives 2^31, which Convert.ToInt32 rejects with an
                                ' overflow. A reply shorter than four characters makes Substring
                                ' throw.
                                If sFSP017_DataStorageStatus_Data <> String.Empty Then
                                    ' how many data sets can be read from the DS module?
                                    ' please refer to internal logic inside Nios code:
                                    '    fsp017_DataBlocksRead <= mShiftLeft(std_logic_vector(to_unsigned(1,14)), 5, fsp017_DataStorageStatus(fsp017_DataStorageStatus'left downto 12), 14);
                                    ' because ONE data block is sent with 32 data bytes!
                                    iExpectedDataFromDataStorageModul = Convert.ToInt32(Convert.ToUInt32("1", 16) << Convert.ToInt32(sFSP017_DataStorageStatus_Data.Substring(0, 2), 16))
                                    lbl_NumberOfMeasuredValues.Text = iExpectedDataFromDataStorageModul.ToString

                                    ' Only the character at index 3 is parsed. Its bit 2 sets the
                                    ' trigger-detected button, bit 1 read-complete and bit 0
                                    ' write-complete. The configuration sequence's check states
                                    ' test those three buttons rather than the reply itself.
                                    Dim lFSP017_Data As ULong = Convert.ToUInt64(sFSP017_DataStorageStatus_Data.Substring(3, 1), 16)    ' convert the unimportant data to long to extract the value...

                                    rdo_FSP017_TriggerConditionDetected.Checked = mod_Functions_CheckIfSpecificBitIsSet(lFSP017_Data, 2)
                                    rdo_FSP017_ReadComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(lFSP017_Data, 1)
                                    rdo_FSP017_WriteComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(lFSP017_Data, 0)

                                    ' do we need to wait for Trigger Condition Reached, for Write Process Complete, ...?
                                    iADCCalibrationState = iADCCalibrationNextState
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            ' Reads the FSP018 configuration after emptying the string, so a
                            ' non-empty value means this read has been answered.
                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init

                                sFSP018_DataStorageCfg_Data = String.Empty

                                iSomethingWentWrongTimer = 0

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", ""))
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WaitTilDataStorageConfigurationHasBeenRead

                            Case enum_ADCCalibrationState.ADCCal_WaitTilDataStorageConfigurationHasBeenRead

                                ' When bJustReadSettings is set, the read is a one-shot settings
                                ' refresh. The flag is cleared and the run ends without writing
                                ' anything. Otherwise the write sequence starts and the
                                ' configuration is first masked.
                                If sFSP018_DataStorageCfg_Data <> String.Empty Then
                                    ' just once during the update frame...
                                    If bJustReadSettings = TRUE Then
                                        bJustReadSettings = FALSE
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FinalState
                                    Else
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_Init
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit0
                                    End If
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            Case enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_Init

                                ' An empty string is replaced by "0" so the hex parse below cannot
                                ' fail on it.
                                If sFSP018_DataStorageCfg_Data = String.Empty Then sFSP018_DataStorageCfg_Data = "0"

                                Dim lFSP018_Config_Data As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)           ' convert the string to long to have mask operations availible...
                                Dim lFSP018_AlwaysClearBits_Data As ULong = Convert.ToUInt64("FFFFFFFFF111", 16)    ' convert the string to long to have mask operations availible...
                                ' And Not clears every bit set in the mask. For a 12-digit value,
                                ' that removes the upper 36 bits and bits 0, 4 and 8, which are
                                ' exactly the bits the later steps set. So "000000000FFF" becomes
                                ' "000000000EEE". The result is written back and kept as the base
                                ' for every following write.
                                lFSP018_Config_Data = lFSP018_Config_Data And Not lFSP018_AlwaysClearBits_Data
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lFSP018_Config_Data), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iADCCalibrationState = iADCCalibrationNextState

                            ' Bit 0 is pulsed. This step ORs 1 into the stored value ("...EEE"
                            ' becomes "...EEF") and writes it. The next tick clears it and writes
                            ' again, so the two writes go out one tick apart.
                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit0

                                Dim lFSP018_Config_Data As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)        ' convert the string to long to have mask operations availible...
                                Dim lFSP018_Status_Data As ULong = Convert.ToUInt64("1", 16)    ' convert the string to long to have mask operations availible...
                                lFSP018_Config_Data = lFSP018_Config_Data Or lFSP018_Status_Data
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lFSP018_Config_Data), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data)) ' SetPrepareToStartACQMode = ON   (0x00000001);         DS018R01

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_ClearBit0

                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_ClearBit0

                                Dim lFSP018_Config_Data As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)        ' convert the string to long to have mask operations availible...
                                Dim lFSP018_Status_Data As ULong = Convert.ToUInt64("1", 16)    ' convert the string to long to have mask operations availible...
                                ' Clears the bit 0 set on the previous tick ("...EEF" becomes
                                ' "...EEE"). The status is then polled until the three status bits
                                ' are all clear.
                                lFSP018_Config_Data = lFSP018_Config_Data And Not lFSP018_Status_Data
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lFSP018_Config_Data), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data)) ' SetPrepareToStartACQMode = OFF   (0x00000000);         DS018R01

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_WriteNewConfig

                            ' Reached after each status read. If any of the three status buttons
                            ' is still checked, the machine loops back through another status
                            ' read. Each loop costs at least two ticks, and the watchdog restarts
                            ' on every read, so the loop itself has no time limit.
                            Case enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_WriteNewConfig

                                If rdo_FSP017_TriggerConditionDetected.Checked = FALSE And rdo_FSP017_ReadComplete.Checked = FALSE And rdo_FSP017_WriteComplete.Checked = FALSE Then
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit8
                                Else
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_WriteNewConfig
                                End If

                            ' Sets bit 8, so "...EEE" becomes "...FEE", and writes it. The status
                            ' is then polled until the trigger-detected bit appears.
                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit8

                                Dim lFSP018_Config_Data As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)        ' convert the string to long to have mask operations availible...
                                Dim lFSP018_Status_Data As ULong = Convert.ToUInt64("100", 16)    ' convert the string to long to have mask operations availible...
                                lFSP018_Config_Data = lFSP018_Config_Data Or lFSP018_Status_Data
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lFSP018_Config_Data), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data)) ' SetClearTriggerConfiguration = ON   (0x00000100);         DS018R01

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit19

                            ' Loops through status reads until bit 2 of the status digit, shown by
                            ' the trigger-detected button, is set.
                            Case enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit19

                                If rdo_FSP017_TriggerConditionDetected.Checked = TRUE Then
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit4
                                Else
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit19
                                End If

                            ' Despite the state name, this clears the 0x100 bit set two steps
                            ' earlier ("...FEE" back to "...EEE"). The status is then polled for
                            ' the write-complete bit.
                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit4

                                Dim lFSP018_Config_Data As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)        ' convert the string to long to have mask operations availible...
                                Dim lFSP018_Status_Data As ULong = Convert.ToUInt64("100", 16)    ' convert the string to long to have mask operations availible...
                                lFSP018_Config_Data = lFSP018_Config_Data And Not lFSP018_Status_Data
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lFSP018_Config_Data), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data)) ' SetClearTriggerConfiguration = OFF   (0x00000000);         DS018R01

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit20

                            ' Loops through status reads until bit 0 of the status digit, shown by
                            ' the write-complete button, is set.
                            Case enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit20

                                If rdo_FSP017_WriteComplete.Checked = TRUE Then
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit1
                                Else
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit20
                                End If

                            ' ORs 0x10 into the stored value ("...EEE" becomes "...EFE") and
                            ' writes it. No write in this sequence clears it again. The mask step
                            ' of the next measurement removes it, because 0x10 is one of the
                            ' masked bits.
                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit1

                                Dim lFSP018_Config_Data As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)        ' convert the string to long to have mask operations availible...
                                Dim lFSP018_Status_Data As ULong = Convert.ToUInt64("10", 16)    ' convert the string to long to have mask operations availible...
                                lFSP018_Config_Data = lFSP018_Config_Data Or lFSP018_Status_Data
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lFSP018_Config_Data), 12)

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_ClearBit1

                            ' The step named for clearing bit 1 touches no FSP018 bits. It writes
                            ' the parent USI number as two hex digits to the synchronized-stream
                            ' register at address 0,0, so USI 3 is sent as "03".
                            Case enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_ClearBit1

                                ' DO NOT DELETE THIS TRANSMISSION - SEEMS NOTHING HAPPENS HERE - BUT REALLY SOMETHING CRAZY HAPPENS!!!!!!!

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP225_SW_HighSpeedStream_Synchronized", mod_Convert_LongToHexString(iParentUSINr, 2)))

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ClearSynchronizedRegister

                            Case enum_ADCCalibrationState.ADCCal_ClearSynchronizedRegister
                                ' The stream string is emptied before the read so the wait below
                                ' only ends on this read's data. The watchdog limit is doubled for
                                ' that wait, and both exits halve it again.
                                sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = String.Empty

                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP225_SW_HighSpeedStream_Synchronized", ""))

                                iSomethingWrongTimerMax = iSomethingWrongTimerMax << 1

                                iSomethingWentWrongTimer = 0

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WaitTillHighSpeedStreamIsInReadMode

                            Case enum_ADCCalibrationState.ADCCal_WaitTillHighSpeedStreamIsInReadMode

                                ' Any non-empty reply ends the wait. The machine continues at
                                ' iADCCalibrationDecodeState, the decoder chosen by the step that
                                ' started this measurement.
                                If sMFU_FSP225_SWHighSpeedStreamSynchronized_Data <> String.Empty Then

                                    iSomethingWrongTimerMax = iSomethingWrongTimerMax >> 1

                                    iSomethingWentWrongTimer = 0

                                    ' set to next state
                                    iADCCalibrationState = iADCCalibrationDecodeState
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            ' The time base and averaging settings are applied first, then the
                            ' result lists and the save button are reset.
                            Case enum_ADCCalibrationState.ADCCal_StartADCCalibration_Init

                                ' first: get the time base and the average count to do the right measure time delay
                                f_SetTimeBaseANDAverageDetermination(Nothing, Nothing)
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_SetDefaults

                            Case enum_ADCCalibrationState.ADCCal_SetDefaults

                                ' The four result lists are emptied so the graphs show only this
                                ' run's samples. The save button stays disabled until a passing
                                ' evaluation enables it.
                                lst_lADCOffsetBEFORECalibration.Clear()
                                lst_lADCGainBEFORECalibration.Clear()

                                lst_lADCOffsetAFTERCalibration.Clear()
                                lst_lADCGainAFTERCalibration.Clear()

                                ' first disable the save button
                                btn_SaveCalibrationResultsInModuleFlash.Enabled = FALSE

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_SetGainAndOffsetToDefault

                            Case enum_ADCCalibrationState.ADCCal_SetGainAndOffsetToDefault

                                ' The reset button's click handler is called directly with Nothing
                                ' for sender and e, so it must not use either argument.
                                btn_ResetOffsetAndGain_Click(Nothing, Nothing)
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_MeasureOffset

                            Case enum_ADCCalibrationState.ADCCal_MeasureOffset

                                ' Marks the first pass. The decoders use this flag to choose
                                ' between the BEFORE and AFTER lists, and between writing the
                                ' corrections and only plotting.
                                bSecondMeasurementRun = FALSE

                                ' Manual mode asks the user to wire the input and waits for the
                                ' answer, with the timer stopped. OK starts the offset measurement
                                ' pipeline and Cancel aborts, and the timer is re-enabled after
                                ' either answer. Automatic mode switches the relays with
                                ' SwitchRelais(TRUE) and waits instead.
                                If chk_CalibrateManually.Checked = TRUE Then
                                    ' stop the timer for the text string sending and receive process!
                                    Timer100ms.Enabled = FALSE

                                    If ShowMessage.ShowMessage.ShowMsg("Please connect 50 Ohms resistors between the ADC input and GND. ", _
                                                                       "Click CONTINUE.", _
                                                                       ShowMessage.ShowMsgImage.Information, _
                                                                       ShowMessage.ShowMsgButtons.OKCancel, _
                                                                       ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                       "Offset measurement", _
                                                                       "Microsoft Sans Serif", _
                                                                       8) = Windows.Forms.DialogResult.OK Then
                                        ' activate the timer for the text string sending and receive process!
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                        iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreOffsetMeasurement
                                    Else
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Abort
                                    End If
                                    Timer100ms.Enabled = TRUE

                                Else
                                    ' switch relays. HV frontend open, input frontend to calibration voltage
                                    SwitchRelais(TRUE)

                                    ' wait for 2 cycles of Timer100ms
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_MeasureOffset_WaitTimer100ms
                                End If

                            Case enum_ADCCalibrationState.ADCCal_MeasureOffset_WaitTimer100ms

                                ' The counter starts at 0. The first tick raises it to 1 and the
                                ' second to 2. The third tick takes the Else branch, resets it to
                                ' 0 and starts the measurement, so two full ticks pass before
                                ' anything is read.
                                If iTimerWaitStates <= 1 Then
                                    iTimerWaitStates += 1
                                Else
                                    iTimerWaitStates = 0
                                    ' set to next state
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreOffsetMeasurement
                                End If

                            Case enum_ADCCalibrationState.ADCCal_DecodeAndStoreOffsetMeasurement

                                ' The sum is cleared before each decode. The first and second
                                ' offset passes both reuse lOffset, and the second pass's average
                                ' replaces the first one.
                                lADCOffset = 0

                                ' here we get the high speed stream and extract it into a long list. The list represents the individual data points.
                                Do Until sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length < 8

                                    ' The stream is consumed in 8-character blocks. A leftover of
                                    ' fewer than 8 characters stays in the string until the next
                                    ' stream read empties it.
                                    Dim sTempDataBlock As String = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 8)
                                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(8, _
                                                                                                                                                   sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 8)

                                    ' convert to long and shift
                                    Dim lTempADCValue As Long = Convert.ToInt64(sTempDataBlock.Substring(2, 6) & "0000000000", 16) >> 40

                                    ' The expression before this line keeps hex digits 2 to 7 of
                                    ' the block, appends ten zeros to fill 64 bits, then shifts
                                    ' right by 40, which sign-extends the 24-bit value. "00800000"
                                    ' becomes -8388608 and "007FFFFF" becomes 8388607. The first
                                    ' two digits of every block are ignored.
                                    lADCOffset += lTempADCValue

                                    ' The first pass fills the BEFORE list and the second pass
                                    ' fills the AFTER list.
                                    If bSecondMeasurementRun = FALSE Then
                                        lst_lADCOffsetBEFORECalibration.Add(lTempADCValue)
                                    Else
                                        lst_lADCOffsetAFTERCalibration.Add(lTempADCValue)
                                    End If
                                Loop

                                ' calc average offset
                                lADCOffset = Convert.ToInt64(lADCOffset / iExpectedDataFromDataStorageModul)

                                ' The sum was divided by iExpectedDataFromDataStorageModul from
                                ' the latest status read, and Convert.ToInt64 rounds halves to
                                ' even, so -250 over 100 gives -2. The first pass continues to
                                ' writing the offset correction. The second pass only goes on to
                                ' plotting. Both go through one more status read first.
                                If bSecondMeasurementRun = FALSE Then
                                    ' next, write offset into ADC adjust register
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_WriteOffsetValue
                                Else
                                    ' next, plot the new value
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_CheckIfGainNeedsToBeAdjusted
                                End If

                            ' Converts the averaged count to volts with the LSB constant. The
                            ' label shows the negated value, which is the correction written next,
                            ' so an average of 120 counts is shown as -120 times the LSB.
                            Case enum_ADCCalibrationState.ADCCal_WriteOffsetValue

                                ' calculate the real offset
                                dADCOffset = lADCOffset * cdLTC2380LSB_24Bits22V

                                ' Show it on the label
                                mod_Functions_FormatAndColorLabel(lbl_ADCCalibrationOffset,
                                                                  dADCOffset * -1,
                                                                  Color.Black, Color.Blue, "00.000000", "V")

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WriteOffsetIntoFPGA_ADCCalibrationOffset

                            ' Writes the negated average count as six hex digits to the offset
                            ' register. The calibration then moves straight on without waiting for
                            ' a reply.
                            Case enum_ADCCalibrationState.ADCCal_WriteOffsetIntoFPGA_ADCCalibrationOffset

                                ' write OFFSET into FPGA - in case of error, please invert the lADCOffset again!
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationOFFSET, mod_Convert_LongToHexString(lADCOffset * -1, 6)))

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_CheckIfGainNeedsToBeAdjusted

                            ' The graph index marks the phase: 0 after the first offset
                            ' measurement, 2 after the second. Later phases use 1 for the first
                            ' gain, 3 for the second gain and 4 for just-measure data.
                            Case enum_ADCCalibrationState.ADCCal_CheckIfGainNeedsToBeAdjusted

                                ' first, set the old gain value into the FPGA to have a real measurement of the new ADCInput value after the offset value is changed
                                ' but only do the next steps if this was the first measurement run...
                                If bSecondMeasurementRun = FALSE Then
                                    GenerateADCCalibrationResultGraph(0)

                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_CheckIfManualCalibrationIsActiveAndMeasureGain
                                Else
                                    GenerateADCCalibrationResultGraph(2)

                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_CheckIfManualCalibrationIsActiveAndMeasureGainAgain
                                End If

                            ' Manual mode asks for the reference voltage from tbo_ReferenceVoltage
                            ' and waits for OK or Cancel with the timer stopped. Automatic mode
                            ' releases the relays with SwitchRelais(FALSE), so the reference is
                            ' applied, and waits two ticks. Both lead into the measurement
                            ' pipeline with the gain decoder.
                            Case enum_ADCCalibrationState.ADCCal_CheckIfManualCalibrationIsActiveAndMeasureGain

                                If chk_CalibrateManually.Checked = TRUE Then
                                    ' stop the timer for the text string sending and receive process!
                                    Timer100ms.Enabled = FALSE

                                    If ShowMessage.ShowMessage.ShowMsg("Please connect a " & tbo_ReferenceVoltage.Text & " volts reference to the ADC input.", _
                                                                       "Click CONTINUE.", _
                                                                       ShowMessage.ShowMsgImage.Information, _
                                                                       ShowMessage.ShowMsgButtons.OKCancel, _
                                                                       ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                       "Gain measurement", _
                                                                       "Microsoft Sans Serif", _
                                                                       8) = Windows.Forms.DialogResult.OK Then
                                        ' activate the timer for the text string sending and receive process!
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                        iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreGainMeasurement
                                    Else
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Abort
                                    End If
                                    Timer100ms.Enabled = TRUE

                                Else
                                    ' no manual calibration active, switch HV relay to ON to apply a reference voltage
                                    SwitchRelais(FALSE)

                                    ' wait for 2 cycles of Timer100ms
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_MeasureGain_WaitTimer100ms
                                End If

                            ' Same three-tick wait as for the offset, then the gain measurement
                            ' pipeline starts.
                            Case enum_ADCCalibrationState.ADCCal_MeasureGain_WaitTimer100ms

                                If iTimerWaitStates <= 1 Then
                                    iTimerWaitStates += 1
                                Else
                                    iTimerWaitStates = 0
                                    ' set to next state
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreGainMeasurement
                                End If

                            Case enum_ADCCalibrationState.ADCCal_DecodeAndStoreGainMeasurement

                                ' The target count is the reference voltage divided by 11 and
                                ' multiplied by 8388607, the largest positive 24-bit
                                ' two's-complement value. A reference of "5.5" gives 4194303.5.
                                Dim dReferenceVoltageExpectedValue As Double = (mod_Convert_StringToDouble(tbo_ReferenceVoltage.Text) / 11) * 8388607

                                lADCGain = 0

                                ' Blocks are decoded and sign-extended exactly as in the offset
                                ' decoder.
                                Do Until sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length < 8

                                    Dim sTempDataBlock As String = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 8)
                                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(8, _
                                                                                                                                                   sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 8)

                                    ' convert to long
                                    Dim lTempADCValue As Long = Convert.ToInt64(sTempDataBlock.Substring(2, 6) & "0000000000", 16) >> 40

                                    ' In a calibration each sample goes to the BEFORE or AFTER
                                    ' list and into the sum. In just-measure mode samples only go
                                    ' to lst_lADCMeassuredValues and the sum stays 0.
                                    If bJustMeassureValuesDontCalibrate = FALSE Then
                                        If bSecondMeasurementRun = FALSE Then
                                            lst_lADCGainBEFORECalibration.Add(lTempADCValue)
                                        Else
                                            lst_lADCGainAFTERCalibration.Add(lTempADCValue)
                                        End If

                                        lADCGain += lTempADCValue
                                    Else
                                        lst_lADCMeassuredValues.Add(lTempADCValue)
                                    End If

                                Loop

                                ' calc average gain
                                If bJustMeassureValuesDontCalibrate = FALSE Then
                                    ' A zero sum would make the ratio infinite and the Int64
                                    ' conversion throw, so the run is aborted instead.
                                    If lADCGain = 0 Then
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Abort

                                    Else
                                        ' The gain is the target count divided by the average
                                        ' measured count, scaled by iGainResolution. A target of
                                        ' 4194303.5 and an average of 4150000 give a ratio of
                                        ' about 1.0107, stored as about 1.0107 times
                                        ' iGainResolution.
                                        lADCGain = Convert.ToInt64(dReferenceVoltageExpectedValue / (Convert.ToDouble(lADCGain) / Convert.ToDouble(iExpectedDataFromDataStorageModul)) * Convert.ToDouble(iGainResolution))
                                        ' dADCGain is taken before clamping, so the label and the
                                        ' evaluation see the unclamped ratio. Only the register
                                        ' value is limited to the range 0 to 268435455
                                        ' (0x0FFFFFFF).
                                        dADCGain = lADCGain / iGainResolution
                                        If lADCGain > 268435455 Then
                                            lADCGain = 268435455
                                        ElseIf lADCGain < 0 Then
                                            lADCGain = 0
                                        End If

                                        ' Only the first pass writes the gain. The second pass
                                        ' skips the label and register update and goes to the
                                        ' quality check. The gain label and the register therefore
                                        ' keep the first-pass result, while dADCGain holds the
                                        ' second-pass value.
                                        If bSecondMeasurementRun = FALSE Then

                                            iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                            iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_WriteResultingGainIntoFPGA

                                        Else
                                            iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                            iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_CheckIfQualityCheckNeedsToBeDone

                                        End If
                                    End If
                                Else
                                    ' A just-measure run ends here: the samples are plotted as
                                    ' graph 4 and the run finishes through FinalState.
                                    GenerateADCCalibrationResultGraph(4)
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FinalState

                                End If

                            ' Shows the unclamped gain ratio with no unit. The evaluation later
                            ' parses this label text.
                            Case enum_ADCCalibrationState.ADCCal_WriteResultingGainIntoFPGA

                                ' Show it on the label
                                mod_Functions_FormatAndColorLabel(lbl_ADCCalibrationGain,
                                                                  dADCGain,
                                                                  Color.Black, Color.Blue, "00.000000", "")

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WriteGainIntoFPGA_ADCCalibrationGAIN

                            ' The gain is sent through mod_Events_WriteIntoUSBSendBuffer rather
                            ' than the event. It is formatted as hex, padded to eight digits, and
                            ' digits 2 to 7 are kept. 4194304 becomes "400000" and 0x1000000
                            ' becomes "000000".
                            Case enum_ADCCalibrationState.ADCCal_WriteGainIntoFPGA_ADCCalibrationGAIN

                                ' write GAIN into FPGA
                                mod_Events_WriteIntoUSBSendBuffer("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN, mod_Functions_StringRight("00000000" & lADCGain.ToString("X"), 8).Substring(2, 6))

                                ' Third, measure the ADC value again just for quality reasons
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_CheckIfQualityCheckNeedsToBeDone

                            ' After the first gain pass, graph 1 is plotted and the second offset
                            ' measurement starts. After the second pass, graph 3 is plotted and
                            ' the results are evaluated.
                            Case enum_ADCCalibrationState.ADCCal_CheckIfQualityCheckNeedsToBeDone

                                If bSecondMeasurementRun = FALSE Then
                                    GenerateADCCalibrationResultGraph(1)

                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_CheckIfManualCalibrationIsActiveAndMeasureOffset

                                Else
                                    GenerateADCCalibrationResultGraph(3)

                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_EvaluateCalibrationResult

                                End If

                            Case enum_ADCCalibrationState.ADCCal_CheckIfManualCalibrationIsActiveAndMeasureOffset

                                ' The flag is set before either branch. Both decoders then fill
                                ' the AFTER lists, and the offset decoder routes to plotting
                                ' instead of writing a new offset.
                                bSecondMeasurementRun = TRUE

                                ' Same manual or automatic choice as for the first offset. Manual
                                ' asks the user to reconnect the resistor, and automatic switches
                                ' the relays on and waits.
                                If chk_CalibrateManually.Checked = TRUE Then
                                    ' stop the timer for the text string sending and receive process!
                                    Timer100ms.Enabled = FALSE

                                    If ShowMessage.ShowMessage.ShowMsg("Please connect again a 50 Ohms resistor between the ADC Input and GND.", _
                                                                       "Click CONTINUE.", _
                                                                       ShowMessage.ShowMsgImage.Information, _
                                                                       ShowMessage.ShowMsgButtons.OKCancel, _
                                                                       ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                       "2nd Offset measurement", _
                                                                       "Microsoft Sans Serif", _
                                                                       8) = Windows.Forms.DialogResult.OK Then
                                        ' activate the timer for the text string sending and receive process!
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                        iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreOffsetMeasurement
                                    Else
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Abort
                                    End If
                                    Timer100ms.Enabled = TRUE

                                Else
                                    ' switch relays. HV frontend open, input frontend to calibration voltage
                                    SwitchRelais(TRUE)

                                    ' wait for 2 cycles of Timer100ms
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_MeasureOffsetAgain_WaitTimer100ms
                                End If

                            Case enum_ADCCalibrationState.ADCCal_MeasureOffsetAgain_WaitTimer100ms

                                If iTimerWaitStates <= 1 Then
                                    iTimerWaitStates += 1
                                Else
                                    ' Resets the counter on exit. The second gain wait relies on
                                    ' that, because it enters without setting the counter to 0.
                                    iTimerWaitStates = 0
                                    ' set to next state
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreOffsetMeasurement
                                End If

                            Case enum_ADCCalibrationState.ADCCal_CheckIfManualCalibrationIsActiveAndMeasureGainAgain

                                If chk_CalibrateManually.Checked = TRUE Then
                                    ' stop the timer for the text string sending and receive process!
                                    Timer100ms.Enabled = FALSE

                                    ' Manual mode repeats the reference prompt. Automatic mode
                                    ' releases the relays and goes straight to the wait, relying
                                    ' on the counter having been left at 0 by the wait just
                                    ' before.
                                    If ShowMessage.ShowMessage.ShowMsg("Please connect again a " & tbo_ReferenceVoltage.Text & " volts reference to the ADC input.", _
                                                                       "Click CONTINUE.", _
                                                                       ShowMessage.ShowMsgImage.Information, _
                                                                       ShowMessage.ShowMsgButtons.OKCancel, _
                                                                       ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                       "2nd gain measurement", _
                                                                       "Microsoft Sans Serif", _
                                                                       8) = Windows.Forms.DialogResult.OK Then
                                        ' activate the timer for the text string sending and receive process!
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                        iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreGainMeasurement
                                    Else
                                        iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Abort
                                    End If
                                    Timer100ms.Enabled = TRUE

                                Else
                                    ' no manual calibration active, switch HV relay to ON to apply a reference voltage
                                    SwitchRelais(FALSE)
                                    ' wait for 2 cycles of Timer100ms
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_MeasureGainAgain_WaitTimer100ms
                                End If

                            Case enum_ADCCalibrationState.ADCCal_MeasureGainAgain_WaitTimer100ms

                                If iTimerWaitStates <= 1 Then
                                    iTimerWaitStates += 1
                                Else
                                    ' After the third tick the second gain measurement runs
                                    ' through the same status, configuration and stream steps.
                                    iTimerWaitStates = 0
                                    ' set to next state
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadDataStorageStatus_Init
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ADCCal_ReadDataStorageConfiguration_Init
                                    iADCCalibrationDecodeState = enum_ADCCalibrationState.ADCCal_DecodeAndStoreGainMeasurement
                                End If

                            Case enum_ADCCalibrationState.ADCCal_EvaluateCalibrationResult

                                ' The thresholds are exclusive: the gain passes strictly between
                                ' 0.5 and 1.5, so 1.02 shows green and 1.5 shows coral. The values
                                ' are parsed back from the label text, so they are the first-pass
                                ' results shown there.
                                If mod_Convert_StringToDouble(lbl_ADCCalibrationGain.Text) >= 1.5 Or mod_Convert_StringToDouble(lbl_ADCCalibrationGain.Text) <= 0.5 Then
                                    lbl_ADCCalibrationGain.BackColor = ProjectWideConstants.cColorLightCoral
                                Else
                                    lbl_ADCCalibrationGain.BackColor = ProjectWideConstants.cColorLightGreen
                                End If

                                ' The offset in volts passes strictly between -0.3 and 0.3.
                                If mod_Convert_StringToDouble(lbl_ADCCalibrationOffset.Text) >= 0.3 Or mod_Convert_StringToDouble(lbl_ADCCalibrationOffset.Text) <= -0.3 Then
                                    lbl_ADCCalibrationOffset.BackColor = ProjectWideConstants.cColorLightCoral
                                Else
                                    lbl_ADCCalibrationOffset.BackColor = ProjectWideConstants.cColorLightGreen
                                End If

                                ' Success is judged from the two BackColor values just set. If
                                ' either label is not green, the run ends without offering a save.
                                If lbl_ADCCalibrationGain.BackColor <> ProjectWideConstants.cColorLightGreen Or _
                                   lbl_ADCCalibrationOffset.BackColor <> ProjectWideConstants.cColorLightGreen Then

                                    ShowMessage.ShowMessage.ShowMsg("The calibration results are outside the tolerances.", ShowMessage.ShowMsgImage.Warning, "Calibration failed", "Microsoft Sans Serif", 8)

                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_StopADCCalibration
                                Else

                                    ' The save button is enabled only after a passing evaluation.
                                    ' It stays enabled after the run ends, so the results can be
                                    ' saved later.
                                    btn_SaveCalibrationResultsInModuleFlash.Enabled = TRUE

                                    ' realize MFU Flash programming
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_SaveResultsInModuleFlash

                                End If

                            Case enum_ADCCalibrationState.ADCCal_SaveResultsInModuleFlash

                                ' stop the timer for the text string sending and receive process!
                                Timer100ms.Enabled = FALSE

                                ' Yes hands over to the flash machine. It clears the ended flag
                                ' that flash Init will set again, and starts preparation, which
                                ' runs on the next tick because the flash Select has already run
                                ' in this one. No ends the run. The timer is re-enabled after
                                ' either answer.
                                If ShowMessage.ShowMessage.ShowMsg("Would you like to save the measurement results inside the module non volatile flash memory?", _
                                                                   "Click YES to confirm.", _
                                                                   ShowMessage.ShowMsgImage.Information, _
                                                                   ShowMessage.ShowMsgButtons.YesNo, _
                                                                   ShowMessage.ShowMsgDefaultButton.Button1, _
                                                                   "Save calibration results", _
                                                                   "Microsoft Sans Serif", _
                                                                   8) = Windows.Forms.DialogResult.Yes Then
                                    ' activate the timer for the text string sending and receive process!

                                    ' block reading state machine {2}...
                                    bProgrammingProcessHasEnded = FALSE
                                    ' ... and start writing sequence
                                    iProgramFlashState = enum_ProgFlashState.stProgFlash_PrepareProgramming
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_WaitToPerformActionUntilFlashProgrammingSequenceEnded

                                Else

                                    ' start state machine from beginning
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_StopADCCalibration

                                End If

                                Timer100ms.Enabled = TRUE

                            Case enum_ADCCalibrationState.ADCCal_WaitToPerformActionUntilFlashProgrammingSequenceEnded

                                ' Waits with no watchdog count until the flash machine's Init step
                                ' sets the flag, whether the save succeeded or was aborted.
                                If bProgrammingProcessHasEnded = TRUE Then

                                    ' start reading while other PC code was blocked
                                    iADCCalibrationState = enum_ADCCalibrationState.ADCCal_StopADCCalibration
                                End If

                            ' Entry point of a just-measure run. The flag set here makes the
                            ' FSP001 step route into the just-measure pipeline and the Stop step
                            ' raise the measurement event. The sample list is emptied first.
                            Case enum_ADCCalibrationState.ADCCal_JustMeasureValue

                                ' first set the flag
                                bJustMeassureValuesDontCalibrate = TRUE
                                lst_lADCMeassuredValues.Clear()

                                ' Goto the start
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FSP250_Check_NiosSW_Version


                            Case enum_ADCCalibrationState.ADCCal_DecodeAndStoreGainMeasurement_JustMeasureValue

                                ' Decodes every 8-character block into a sign-extended 24-bit
                                ' value, as in the other decoders. Nothing is averaged; all
                                ' samples go to lst_lADCMeassuredValues.
                                Do Until sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length < 8

                                    Dim sTempDataBlock As String = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 8)
                                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(8, _
                                                                                                                                                   sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 8)

                                    ' convert to long
                                    Dim lTempADCValue As Long = Convert.ToInt64(sTempDataBlock.Substring(2, 6) & "0000000000", 16) >> 40

                                    lst_lADCMeassuredValues.Add(lTempADCValue)
                                Loop

                                ' Plots the collected samples as graph 4 and ends the run through
                                ' FinalState.
                                GenerateADCCalibrationResultGraph(4)

                                ' stop the state machine
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_FinalState

                            Case enum_ADCCalibrationState.SomethingWentWrong_Init

                                ' stop the timer for the flashing process!
                                Timer100ms.Enabled = FALSE

                                ' The message shows the three states stored by the watchdog at the
                                ' top of this tick, not the current SomethingWentWrong_Init state.
                                ShowMessage.ShowMessage.ShowMsg("Something went wrong." & ControlChars.NewLine & _
                                                                "The calibration process is therefore aborted." & ControlChars.NewLine & _
                                                                "iProgramFlashWriteContent: " & [Enum].GetName(GetType(enum_ProgFlashWriteContentState), iSomethingWentWrongInProgramFlashWriteContentState) & ControlChars.NewLine & _
                                                                "iProgFlashState: " & [Enum].GetName(GetType(enum_ProgFlashState), iSomethingWentWrongInProgFlashState) & ControlChars.NewLine & _
                                                                "iADCCalibrationState: " & [Enum].GetName(GetType(enum_ADCCalibrationState), iSomethingWentWrongInADCCalibrationState), _
                                                                ShowMessage.ShowMsgButtons.OK, _
                                                                "Something went wrong", _
                                                                ShowMessage.ShowMsgImage.Information)
                                ' The watchdog is reset before aborting so it cannot trip again on
                                ' the next tick and repeat the message.
                                iSomethingWentWrongTimer = 0

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Abort

                                ' activate the timer for the flashing process!
                                Timer100ms.Enabled = TRUE

                            Case enum_ADCCalibrationState.ADCCal_WaitToBeAborted

                                ' stop the timer for the flashing process!
                                Timer100ms.Enabled = FALSE

                                ' Shows the calibration state from the snapshot field. That field
                                ' is filled by the watchdog and zeroed by flash preparation, not
                                ' by this step.
                                ShowMessage.ShowMessage.ShowMsg("The data measurement was stopped manually." & ControlChars.NewLine & _
                                                                        "The process is therefore aborted." & ControlChars.NewLine & _
                                                                        "iADCCalibrationState: {" & [Enum].GetName(GetType(enum_ADCCalibrationState), iSomethingWentWrongInADCCalibrationState) & "}", _
                                                                        ShowMessage.ShowMsgButtons.OK, _
                                                                        "Stopped manually", _
                                                                        ShowMessage.ShowMsgImage.Information)
                                ' activate the timer for the flashing process!
                                Timer100ms.Enabled = TRUE

                                ' The watchdog is cleared for the same reason as after the error
                                ' message, then the run is wound down through ADCCal_Abort.
                                iSomethingWentWrongTimer = 0

                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_Abort

                            Case enum_ADCCalibrationState.ADCCal_Abort

                                ' set programming flash state to init
                                iProgramFlashState = enum_ProgFlashState.stIdle
                                ' Both flash machines are parked at once. The flash machine goes
                                ' straight to stIdle rather than through stProgFlash_Init, so its
                                ' control restore and ended flag are skipped. After the two
                                ' assignments below, the calibration state is StopADCCalibration.
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.stIdle
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_ReadConfigurationAndClearSelectionBits_Init
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_StopADCCalibration

                            ' Any finished run passes here and reaches StopADCCalibration one tick
                            ' later, where relays, controls and end events are handled.
                            Case enum_ADCCalibrationState.ADCCal_FinalState
                                ' stop the state machine
                                iADCCalibrationState = enum_ADCCalibrationState.ADCCal_StopADCCalibration

                        End Select
                    End If

                End If

            End If

        Catch ex As Exception
            ' stop the timer for the flashing process!
            Timer100ms.Enabled = FALSE

            ' Reports any exception from this tick with the timer stopped, for the same
            ' re-entrancy reason as the other modal messages. No state is changed, so the failing
            ' step is retried on the next permitted tick.
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_ADCCalibration_24Bits - Timer.Tick", ShowMessage.ShowMsgImage.Warning)

            ' activate the timer for the flashing process!
            Timer100ms.Enabled = TRUE
        End Try
    End Sub

End Class
End Namespace
