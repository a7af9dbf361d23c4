' Drives a form's live ADC view and two cooperating state machines from one timer tick. The first
' machine writes a list of address/data words into an external-SPI EEPROM by toggling bits of the
' FSP095 configuration register. The second runs an ADC offset and gain calibration through the
' module's data storage buffer, then hands its results to the first. Each tick advances each
' machine by at most one state, so every request, register write and check costs a tick. Requests
' leave through evt_WriteIntoUSBSendBuffer, and replies come back as form fields (reply strings,
' the FSP096 flag, status radio buttons) filled outside this handler, so a waiting state simply
' polls for a non-empty string. The EEPROM machine is evaluated before the calibration machine on
' every tick; the calibration starts a write by setting iProgramEEPROMState and then waits for
' that state to return to 0.
Imports ACU_Controls
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Public Class frm_ExciteSPIModules
    Inherits System.Windows.Forms.Form

#Region "Variables"


#End Region

#Region "Timers"


#End Region

#Region "Functions and Sub"


#End Region

#Region "Events"

  ''' <summary>
  ''' Per tick, in this order: refresh the progress bar, check the stall counter, serve the live
  ''' view, advance the EEPROM write machine one state, then advance the calibration machine one
  ''' state. Because the calibration Select Case runs last, any state it hands to the EEPROM machine
  ''' is first acted on in the following tick.
  ''' </summary>
  Private Sub Timer_500ms_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_500ms.Tick

    ' The handler queues USB requests, so it does nothing while the device is closed, while the
    ' MFU flash is being programmed, or while another writer is filling the USB send buffer; on
    ' those ticks both machines simply hold their state.
    If (ProjectWideVariables.bFT_DeviceOpen = True) And (FriendGlobal_bMFUFlashProgrammingActive = False) And (ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False) Then

      ' Only the active, non-minimized form advances its machines. Switching to another window
      ' freezes a running write or calibration mid-sequence, and the stall counter is not
      ' incremented meanwhile, so leaving the window cannot by itself trigger the timeout.
      If (Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized) And (GetActiveWindow() = Me.Handle) Then

        '------------------------------------------------------------------------------
        ' Update ProgressBar
        '------------------------------------------------------------------------------

        If (iProgramEEPROMState <> enum_ProgEEPROMState.Idle) Then
          ' The bar counts states, not work: Maximum is the number of names in the enum, Value is
          ' the current state's numeric value, and the text is the enum name. For example, with 20
          ' names and a state whose value is 7, the bar shows 7 of 20.
          Me.MyOwnProgressBar.Maximum = System.Enum.GetNames(GetType(enum_ProgEEPROMState)).Length
          Me.MyOwnProgressBar.Value = iProgramEEPROMState
          Me.MyOwnProgressBar.Text = System.Enum.GetName(GetType(enum_ProgEEPROMState), iProgramEEPROMState)
        ElseIf (iADCCalibrationState <> enum_ADCCalibrationState.Idle) Then
          ' Calibration progress is shown only while the EEPROM machine is Idle, so during the
          ' calibration's own EEPROM writes the bar switches to EEPROM states and then back.
          Me.MyOwnProgressBar.Maximum = System.Enum.GetNames(GetType(enum_ADCCalibrationState)).Length
          Me.MyOwnProgressBar.Value = iADCCalibrationState
          Me.MyOwnProgressBar.Text = System.Enum.GetName(GetType(enum_ADCCalibrationState), iADCCalibrationState)
        Else
          ' With both machines idle, the bar is reset to an empty 0 of 100 labelled Idle.
          Me.MyOwnProgressBar.Maximum = 100
          Me.MyOwnProgressBar.Value = 0
          Me.MyOwnProgressBar.Text = "Idle"
        End If

        ' Wait states of the calibration add one to this counter per tick without a reply, and
        ' each request resets it to 0. This branch therefore fires once a single reply has been
        ' missing for more ticks than ciSomethingWrongTimerMax.
        If (iSomethingWentWrongTimer > ciSomethingWrongTimerMax) Then
          ' All three states are captured before the failure state is forced, so the
          ' SomethingWentWrong message can report where the sequence stalled rather than showing
          ' the failure state itself.
          iSomethingWentWrongInProgramEEPROMState = iProgramEEPROMState
          iSomethingWentWrongInADCCalibrationState = iADCCalibrationState
          iSomethingWentWrongInEEPROMContentToProgrammState = iEEPROMContentToProgramm

          ' This is set before the calibration Select Case below, so the stall message is shown in
          ' this same tick; the EEPROM machine keeps its current state.
          iADCCalibrationState = enum_ADCCalibrationState.SomethingWentWrong
        End If

        '------------------------------------------------------------------------------
        ' Live view tab
        '------------------------------------------------------------------------------

        ' read raw and corrected ADC values
        If (chk_LiveView_ADCx.Checked = True) And (iProgramEEPROMState = enum_ProgEEPROMState.Idle) And (iADCCalibrationState = enum_ADCCalibrationState.Idle) Then

          ' Both names stay empty for any SPI port index other than 2 or 3, and the request block
          ' below is then skipped.
          Dim FSP_Names_Raw As String = String.Empty
          Dim FSP_Names_Corrected As String = String.Empty

          ' Select desired FSP based on selected SPI port
          Select Case cbo_SPIPort.SelectedIndex
            ' Here SelectedIndex, not the item text, picks the register pair: a raw and a
            ' scaled/averaged ADC register, read from the selected USI and module.
            Case 2
              FSP_Names_Raw = "FSP117_ExtSPI_3_ADC_Sig"
              FSP_Names_Corrected = "FSP118_ExtSPI_4_ADC_SigScaledAndAveraged"
            Case 3
              FSP_Names_Raw = "FSP121_ExtSPI_4_ADC_Sig"
              FSP_Names_Corrected = "FSP122_ExtSPI_4_ADC_SigScaledAndAveraged"
          End Select

          ' Check if both names were found
          If (FSP_Names_Raw <> String.Empty) And (FSP_Names_Corrected <> String.Empty) Then

            ' Raw
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                      CType(cbo_USINr.SelectedItem, Integer),
                                                                      CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                      FSP_Names_Raw, ""))

            ' The reads are fire-and-forget. The live-view labels are filled from the replies
            ' outside this handler, and a new pair is queued every tick while the view stays
            ' enabled.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                      CType(cbo_USINr.SelectedItem, Integer),
                                                                      CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                      FSP_Names_Corrected, ""))
          End If

        Else

          ' Reads are queued only while live view is on and both machines are idle; otherwise the
          ' labels show placeholders instead of the last values.
          lbl_LiveView_RawADC1.Text = "- - -"
          lbl_LiveView_RawADC2.Text = "- - -"
          lbl_LiveView_RawADC3.Text = "- - -"
          lbl_LiveView_RawADC4.Text = "- - -"

          lbl_LiveView_CorrectedADC1.Text = "- - -"
          lbl_LiveView_CorrectedADC2.Text = "- - -"
          lbl_LiveView_CorrectedADC3.Text = "- - -"
          lbl_LiveView_CorrectedADC4.Text = "- - -"

        End If

        '------------------------------------------------------------------------------
        ' Configure selected EEPROM
        '------------------------------------------------------------------------------

        Select Case iProgramEEPROMState

          ' Idle keeps its own state and clears the stored follow-up state, so a later start does
          ' not reuse a stale one.
          Case enum_ProgEEPROMState.Idle
            iProgramEEPROMState = enum_ProgEEPROMState.Idle
            iProgramEEPROMNextState = enum_ProgEEPROMState.Idle


          ' Entry state; SetupEndOk below sets it to start the calibration's write. It clears the
          ' abort flag that SPIEEPROMCfgEEPROMDataTrig consults and restarts the list at entry 0.
          Case enum_ProgEEPROMState.ButtonProgEECfg__Click
            bEEPROMProgrammingAbborted = False

            ' Initialize variable used in loop
            iListIndex = 0

            ' The module ID check runs first. iProgramEEPROMNextState holds where
            ' WaitingForFSPAnswer continues, here the FSP095 read request.
            iProgramEEPROMState = enum_ProgEEPROMState.CheckIfModuleIDIsCorrect
            iProgramEEPROMNextState = enum_ProgEEPROMState.SPIEEPROMCfgRegRequest

          Case enum_ProgEEPROMState.CheckIfModuleIDIsCorrect

            ' The flag is cleared before the FSP096 read, so WaitingForFSPAnswer proceeds only on
            ' a reply to this request and not on one left over from an earlier read.
            bFSP096_ExtSPI_ID_Read = False

            ' Read FSP096 ExtSPI_ID
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP096_ExtSPI_ID", ""))

            ' From here the machine re-checks the flag every tick until the FSP096 reply has set
            ' it.
            iProgramEEPROMState = enum_ProgEEPROMState.WaitingForFSPAnswer

          Case enum_ProgEEPROMState.WaitingForFSPAnswer

            ' The flag alone gates the step; the module ID and version compared below come from
            ' the labels that show the FSP096 reply.
            If (bFSP096_ExtSPI_ID_Read = True) Then

              If (iADCCalibrationState = enum_ADCCalibrationState.Idle) Then

                ' With no calibration running, this is a manual single-word write: the lists are
                ' rebuilt with exactly one address/data pair from the form, replacing anything
                ' left from an earlier run.
                lst_sEEPROMWriteAddress.Clear()
                lst_sEEPROMWriteData.Clear()

                iListIndex = 0
                ' The address is the third and fourth characters of the selected combo item,
                ' compared below against the two-character texts 00, FC and FE.
                lst_sEEPROMWriteAddress.Add(cbo_EEPROMWriteAddress.SelectedItem.ToString.Substring(2, 2))
                lst_sEEPROMWriteData.Add(tbo_EEPROMDataToWrite.Text)

                ' Address 00 is written only when it would change something. If the module already
                ' reports the desired ID (the combo index as two digits, so index 3 gives 03) and
                ' the desired version, the write is cancelled.
                If (lst_sEEPROMWriteAddress(iListIndex) = "00") Then
                  If (lbl_CurrentModuleID.Text = cbo_DesiredModuleID.SelectedIndex.ToString("00")) And (lbl_CurrentModuleVersion.Text = tbo_DesiredModuleVersion.Text) Then
                    ' ShowMsg returns only after the user answers. The timer is stopped around it
                    ' so no further tick runs these machines while the message is open, then
                    ' restarted.
                    Timer_500ms.Enabled = False
                    ShowMsg("The selected module corresponds exactly to the desired configuration. Therefore, the change will not be made.",
                            ShowMessage.ShowMsgImage.Exclamation,
                            "The writing process is canceled")
                    Timer_500ms.Enabled = True

                    iProgramEEPROMState = enum_ProgEEPROMState.AllDoneRstForNxtCycle
                  Else
                    ' Continues to the FSP095 read request and sets that request's follow-up to
                    ' the clear step, so after the read the sequence goes to
                    ' SPIEEPROMCfgModifClearIt.
                    iProgramEEPROMState = iProgramEEPROMNextState
                    iProgramEEPROMNextState = enum_ProgEEPROMState.SPIEEPROMCfgModifClearIt
                  End If
                ElseIf (lst_sEEPROMWriteAddress(iListIndex) = "FC") Or (lst_sEEPROMWriteAddress(iListIndex) = "FE") Then
                  ' Addresses FC and FE are refused outright; the run ends through
                  ' AllDoneRstForNxtCycle without any FSP095 write.
                  Timer_500ms.Enabled = False
                  ShowMsg("You are not allowed to change module serial number",
                          ShowMessage.ShowMsgImage.Exclamation,
                          "The writing process is canceled")
                  Timer_500ms.Enabled = True

                  iProgramEEPROMState = enum_ProgEEPROMState.AllDoneRstForNxtCycle
                End If

              Else  ' MFU calibration only

                ' During calibration, the lists were already filled by SetupEndOk and are kept as
                ' they are. The write proceeds only when the module reports the spi_spi_eeprom ID,
                ' compared as its numeric value in two digits.
                If (lbl_CurrentModuleID.Text = CType(enumSubModuls.spi_spi_eeprom, Integer).ToString("00")) Then
                  iProgramEEPROMState = iProgramEEPROMNextState
                  iProgramEEPROMNextState = enum_ProgEEPROMState.SPIEEPROMCfgModifClearIt
                Else
                  ' Nothing to do
                End If

              End If


            End If

            '*********************************************************************************
            '*                              EEPROM -> READ                                   *
            '*********************************************************************************
          Case enum_ProgEEPROMState.SPIEEPROMCfgRegRequest
            ' Clearing the reply string first lets the following state recognise the fresh FSP095
            ' reply by its being non-empty.
            sFSP095_ExtSPIEEPROMCfg_Data = String.Empty

            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP095_ExtSPI_EEPROM_Cfg", ""))

            ' Moves to the follow-up set in WaitingForFSPAnswer, normally
            ' SPIEEPROMCfgModifClearIt, which waits for this reply.
            iProgramEEPROMState = iProgramEEPROMNextState


          Case enum_ProgEEPROMState.CheckCfgEEPROMBitState
            ' Waits for the FSP095 reply, then tests the port's CfgEEPROM bit: if it is set, the
            ' sequence continues to the busy check; if it is clear, the run aborts with a warning.
            If (sFSP095_ExtSPIEEPROMCfg_Data <> String.Empty) Then

              ' Variables to treat FSP bit field value 
              Dim lData_FSP095 As UInt64
              ' The CfgEEPROM mask is 0x0100000000 (bit 32) shifted by the port number minus one,
              ' since VB applies the subtraction before <<. Port 1 tests bit 32 and port 3 tests
              ' bit 34 (0x0400000000). The same mask is used in SPIEEPROMCfgEEPROMSelect and
              ' SPIEEPROMCfgClearBitField.
              Dim lLSBMask_FSP095 As UInt64

              ' Extract data
              lData_FSP095 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)

              ' Select the correct mask corresponding to the ExtSPI port (base on the combo Box) 
              lLSBMask_FSP095 = Convert.ToUInt64("0100000000", 16) << Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1

              ' Extract aimed CfgEEPROM state using lLSBMask_FSP095 Mask
              If (Convert.ToBoolean(lData_FSP095 And lLSBMask_FSP095)) Then
                iProgramEEPROMState = enum_ProgEEPROMState.CheckSPIModulBusyState
              Else
                Timer_500ms.Enabled = False
                ShowMsg("Unexpectedly, the CfgEEPROM bit (FSP095) is not set, the programming process is aborted.",
                        ShowMessage.ShowMsgImage.Warning,
                        "Programming process is aborted")
                Timer_500ms.Enabled = True

                ' ProgrammationAborted does not stop at once: it marks the run aborted and routes
                ' it through the trigger-clear and bit-clear states.
                iProgramEEPROMState = enum_ProgEEPROMState.ProgrammationAborted

              End If
            End If


          Case enum_ProgEEPROMState.CheckSPIModulBusyState
            ' The reply string is cleared first so the wait state below reacts only to the new
            ' FSP106 reply.
            sFSP106_ExtSPIStatus_Data = String.Empty

            ' Read FSP106 register 
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP106_ExtSPI_Status", ""))

            iProgramEEPROMState = enum_ProgEEPROMState.WaitForFSP106ExtSPSIDDReadCycleFinished

          Case enum_ProgEEPROMState.WaitForFSP106ExtSPSIDDReadCycleFinished

            ' The reply only gates the step; the busy decision is taken from rdo_SPIPortBusy,
            ' which this handler does not set.
            If (sFSP106_ExtSPIStatus_Data <> String.Empty) Then

              ' If we need to control the SPIBusy state  
              If (rdo_SPIPortBusy.Checked) Then

                ' Module in "EEPROM / SPIBusy" state. Do not change desired EEPROM selection
                Timer_500ms.Enabled = False
                ShowMsg("Unexpectedly, the SPIBusy bit (FSP106) is still set, the programming process is aborted.",
                        ShowMessage.ShowMsgImage.Warning,
                        "Programming process is aborted")
                Timer_500ms.Enabled = True

                ' Since the SPIBusy flag doesn't go down, no need to go further, exit the write process without writing changes in the EEPROM 
                iProgramEEPROMState = enum_ProgEEPROMState.ProgrammationAborted
              Else

                ' If the port is not busy, the sequence goes on to write the address/data words.
                iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgEEPROMData
              End If
            End If

            '*********************************************************************************
            '*                              EEPROM -> WRITE                                  *
            '*********************************************************************************
          Case enum_ProgEEPROMState.SPIEEPROMCfgModifClearIt

            ' FSP095 is handled as a 10-hex-digit string: the top byte holds the per-port
            ' CfgEEPROM bits (32 and up), the next byte the EEPROM address, the next byte the
            ' per-port launch bits (16 and up) and trigger bits (20 and up), and the low 16 bits
            ' the data word. This state waits for the read reply, then clears the port's launch
            ' bit before anything else is written.
            If (sFSP095_ExtSPIEEPROMCfg_Data <> String.Empty) Then
              ' Variables to treat FSP bit field value 
              Dim lData_FSP095 As UInt64
              Dim lLSBMask_FSP095 As UInt64

              lData_FSP095 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)

              ' The launch mask is 0x0000010000 (bit 16) shifted by the port number minus one, so
              ' port 2 gives 0x0000020000; And Not clears just that bit.
              lLSBMask_FSP095 = Convert.ToUInt64("0000010000", 16) << Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1

              lData_FSP095 = lData_FSP095 And (Not lLSBMask_FSP095)

              ' The cleared value is stored back into the shared string, so each later state
              ' starts from the value last written rather than from a new read.
              sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lData_FSP095), 10)

              ' Write a cleared value in FSP095 register 
              RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                         CType(cbo_USINr.SelectedItem, Integer),
                                                                         CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                         "FSP095_ExtSPI_EEPROM_Cfg", sFSP095_ExtSPIEEPROMCfg_Data))

              ' The machine does not wait for a write acknowledgement; the next write is simply
              ' queued on the next tick.
              iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgEEPROMSelect
            End If

          Case enum_ProgEEPROMState.SPIEEPROMCfgEEPROMSelect
            ' Variables to treat FSP bit field value 
            Dim lData_FSP095 As UInt64
            Dim lLSBMask_FSP095 As UInt64

            ' There is no emptiness check here, because the string was filled in the previous
            ' state.
            lData_FSP095 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)

            ' Sets the port's CfgEEPROM bit (the same mask as in CheckCfgEEPROMBitState) and keeps
            ' all other bits as last written.
            lLSBMask_FSP095 = Convert.ToUInt64("0100000000", 16) << Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1

            lData_FSP095 = lData_FSP095 Or lLSBMask_FSP095

            sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lData_FSP095), 10)

            ' Write FSP095 register to select desired EEPROM
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP095_ExtSPI_EEPROM_Cfg", sFSP095_ExtSPIEEPROMCfg_Data))

            ' A module reporting the spi_spi_eeprom ID gets the FSP106 busy check before the data
            ' writes; any other module goes straight to the first data word.
            If (lbl_CurrentModuleID.Text = CType(enumSubModuls.spi_spi_eeprom, Integer).ToString("00")) Then
              iProgramEEPROMState = enum_ProgEEPROMState.CheckSPIModulBusyState
            Else
              iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgEEPROMData

            End If


          Case enum_ProgEEPROMState.SPIEEPROMCfgEEPROMData
            ' Splices the current list entry into the last written value: characters 0-1 are kept,
            ' 2-3 become the address, 4-5 are kept, and the rest becomes the data. With
            ' 0100000000, address 02 and data 4000, the result is 0102004000. The splice assumes
            ' the string is exactly the 10 digits produced by the width-10 conversions above.
            sFSP095_ExtSPIEEPROMCfg_Data = sFSP095_ExtSPIEEPROMCfg_Data.Substring(0, 2) &
                                           lst_sEEPROMWriteAddress(iListIndex) &
                                           sFSP095_ExtSPIEEPROMCfg_Data.Substring(4, 2) &
                                           lst_sEEPROMWriteData(iListIndex)

            ' Variables to treat FSP bit field value 
            Dim lData_FSP095 As UInt64
            Dim lLSBMask_FSP095 As UInt64

            lData_FSP095 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)

            ' The trigger mask is 0x0000100000 (bit 20) shifted by the port number minus one. For
            ' port 1, the spliced 0102004000 becomes 0102104000 before it is written.
            lLSBMask_FSP095 = Convert.ToUInt64("0000100000", 16) << Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1

            lData_FSP095 = lData_FSP095 Or lLSBMask_FSP095

            sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lData_FSP095), 10)

            ' Write FSP095 register to select desired EEPROM
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP095_ExtSPI_EEPROM_Cfg", sFSP095_ExtSPIEEPROMCfg_Data))

            ' The next state clears the same bit, so each word is sent as a set/clear pulse of the
            ' trigger bit spread over two ticks.
            iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgEEPROMDataTrig

          Case enum_ProgEEPROMState.SPIEEPROMCfgEEPROMDataTrig
            ' Variables to treat FSP bit field value 
            Dim lData_FSP095 As UInt64
            Dim lLSBMask_FSP095 As UInt64

            lData_FSP095 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)

            lLSBMask_FSP095 = Convert.ToUInt64("0000100000", 16) << Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1

            ' Clears the trigger bit set in SPIEEPROMCfgEEPROMData and leaves the address and data
            ' in place.
            lData_FSP095 = lData_FSP095 And (Not lLSBMask_FSP095)

            sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lData_FSP095), 10)

            ' Write FSP095 register to select desired EEPROM
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP095_ExtSPI_EEPROM_Cfg", sFSP095_ExtSPIEEPROMCfg_Data))


            ' Check if variable are correctly set before to change the state
            If (bEEPROMProgrammingAbborted = True) Then
              ' After an abort only the trigger clear is done: the rest of the list is skipped,
              ' and the sequence goes on to clear the CfgEEPROM bit and run the launch step.
              iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgClearBitField
            Else
              ' Advances to the next pair. A manual write has one entry and ends here; the
              ' calibration list has ten entries (addresses 02 to 14) and loops back through
              ' SPIEEPROMCfgEEPROMData for each.
              iListIndex += 1
              If (iListIndex < lst_sEEPROMWriteAddress.Count) Then
                iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgEEPROMData
              Else
                iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgClearBitField
              End If
            End If

          ' Once every word has been pulsed, or after an abort, the port's CfgEEPROM bit is
          ' cleared again.
          Case enum_ProgEEPROMState.SPIEEPROMCfgClearBitField
            ' Variables to treat FSP bit field value 
            Dim lData_FSP095 As UInt64
            Dim lLSBMask_FSP095 As UInt64

            ' Clear CfgEEPROM bit
            lData_FSP095 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)

            lLSBMask_FSP095 = Convert.ToUInt64("0100000000", 16) << Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1

            lData_FSP095 = lData_FSP095 And (Not lLSBMask_FSP095)

            sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lData_FSP095), 10)

            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP095_ExtSPI_EEPROM_Cfg", sFSP095_ExtSPIEEPROMCfg_Data))

            iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgLaunchIt

          Case enum_ProgEEPROMState.SPIEEPROMCfgLaunchIt
            ' Variables to treat FSP bit field value 
            Dim lData_FSP095 As UInt64
            Dim lLSBMask_FSP095 As UInt64

            lData_FSP095 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)

            ' Launch mask (bit 16 shifted by the port number minus one). It is set here after
            ' SPIEEPROMCfgModifClearIt cleared it, so across the run this bit goes from cleared to
            ' set.
            lLSBMask_FSP095 = Convert.ToUInt64("0000010000", 16) << Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1

            lData_FSP095 = lData_FSP095 Or lLSBMask_FSP095

            sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lData_FSP095), 10)

            ' Launch EEPROM external SPI read/write process
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP095_ExtSPI_EEPROM_Cfg", sFSP095_ExtSPIEEPROMCfg_Data))


            ' Force another read of the FSP096 in order to update the content displayed after write. 
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP096_ExtSPI_ID", ""))

            ' The FSP096 re-read refreshes the displayed module ID and version.
            ' AllDoneRstForNxtCycle then returns to Idle on the next tick.
            iProgramEEPROMState = enum_ProgEEPROMState.AllDoneRstForNxtCycle


          Case enum_ProgEEPROMState.ProgrammationAborted
            ' The flag makes SPIEEPROMCfgEEPROMDataTrig skip the remaining list entries.
            bEEPROMProgrammingAbborted = True

            ' The calibration machine runs after this Select Case, so it sees Idle in this same
            ' tick.
            iADCCalibrationState = enum_ADCCalibrationState.Idle

            ' Rejoins the normal tail at the trigger-clear state, so the trigger, CfgEEPROM and
            ' launch bits are still written in the usual order.
            iProgramEEPROMState = enum_ProgEEPROMState.SPIEEPROMCfgEEPROMDataTrig

          Case enum_ProgEEPROMState.AllDoneRstForNxtCycle
            iProgramEEPROMState = enum_ProgEEPROMState.Idle


        End Select

        '------------------------------------------------------------------------------
        ' MFU Calibration
        '------------------------------------------------------------------------------

        Select Case iADCCalibrationState

          ' Idle also clears the follow-up and decode states, so a new calibration starts without
          ' leftovers.
          Case enum_ADCCalibrationState.Idle
            iADCCalibrationState = enum_ADCCalibrationState.Idle
            iADCCalibrationNextState = enum_ADCCalibrationState.Idle
            iADCCalibrationDecodeState = enum_ADCCalibrationState.Idle

          ' Reached from CalibrationSucess directly and from CalibrationFailed through the config
          ' processing step. It re-enables the controls locked in StartsCalibration and restores
          ' the button text.
          Case enum_ADCCalibrationState.AbortSuccess
            EnableDisableAllControls(True)
            btn_Calibrate.Text = "Calibrate"
            iADCCalibrationState = enum_ADCCalibrationState.Idle

          Case enum_ADCCalibrationState.StartsCalibration
            ' The controls stay locked for the whole run and the button becomes Stop; AbortSuccess
            ' undoes both.
            EnableDisableAllControls(False)

            btn_Calibrate.Text = "Stop"

            ' ModuleStatus request
            sMFU_FSP001_ModuleStatus_Data = String.Empty
            ' Each request state resets the stall counter and clears its reply string, and its
            ' wait state counts ticks until the string is non-empty.
            iSomethingWentWrongTimer = 0

            ' This read is sent with USI 0 and module 0 instead of the combo selections; the reply
            ' lands in the MFU module-status string.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       0, 0,
                                                                      "FSP001_ModuleStatus", ""))
            iADCCalibrationState = enum_ADCCalibrationState.ModuleStatusRequestWaitAnswer

          Case enum_ADCCalibrationState.ModuleStatusRequestWaitAnswer

            If (sMFU_FSP001_ModuleStatus_Data <> String.Empty) Then

              Dim lModulStatus As UInt64

              lModulStatus = Convert.ToUInt64(sMFU_FSP001_ModuleStatus_Data, 16)

              ' When Mask_UnitOperatingMode is set, the user is told to switch the MFU to Local
              ' and the run ends through CalibrationSucess, which leads only to AbortSuccess.
              If (mod_Functions_CheckIfSpecificBitIsSet(lModulStatus, enumUnitStatusBitDef.Mask_UnitOperatingMode)) Then
                ' Local (1b) bit set
                Timer_500ms.Enabled = False
                ShowMsg("The MFU must be switched to 'Local'.",
                        ShowMessage.ShowMsgImage.Exclamation,
                        "MFU is NOT in local mode")
                Timer_500ms.Enabled = True

                iADCCalibrationState = enum_ADCCalibrationState.CalibrationSucess

              Else

                ' Otherwise, the nibble selected by argument 16 must equal
                ' UnitOperModeOverruleBit. Only then does the measurement start; any other value
                ' ends the run with a status message.
                Dim lModulCurrentStatusInteger = mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lModulStatus, 16)

                If (lModulCurrentStatusInteger = enumUnitStatus.UnitOperModeOverruleBit) Then
                  iADCCalibrationState = enum_ADCCalibrationState.DataForFactoryBinnedOffsetSetupMeasurement
                Else
                  ' Wrong power supply state, abort
                  Timer_500ms.Enabled = False
                  ShowMsg("The MFU does not receive a valid {Unit OFF} status.",
                          ShowMessage.ShowMsgImage.Exclamation,
                          "Incorrect device status")
                  Timer_500ms.Enabled = True
                  iADCCalibrationState = enum_ADCCalibrationState.CalibrationSucess

                End If
              End If

            Else
              ' If no reply has arrived yet, one tick is counted toward the stall limit checked at
              ' the top of the handler.
              iSomethingWentWrongTimer += 1
            End If


          ' Reads the MFU CPU status (FSP242), again with USI 0 and module 0.
          Case enum_ADCCalibrationState.SysPwRSTCheck
            sMFU_FSP242_CPUStatus_Data = String.Empty
            iSomethingWentWrongTimer = 0

            ' Monitoring of the status of PowerSupply
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       0, 0,
                                                                       "FSP242_SW_CPU_Status", ""))
            iADCCalibrationState = enum_ADCCalibrationState.SysPwRSTCheckWaitAnswer

          Case enum_ADCCalibrationState.SysPwRSTCheckWaitAnswer
            If (sMFU_FSP242_CPUStatus_Data <> String.Empty) Then

              Dim liCpuStatus As UInt64 = Convert.ToUInt64(sMFU_FSP242_CPUStatus_Data, 16)

              ' If the power-supply bit is set, the run ends with a warning through
              ' CalibrationSucess and AbortSuccess.
              If (mod_Functions_CheckIfSpecificBitIsSet(liCpuStatus, enumCpuStatusBitDef.posMaskPwSupplyState)) Then
                ' Power supply is switched ON

                Timer_500ms.Enabled = False
                ShowMsg("The power supply is switched ON and NO data can be loaded from DataStorage in this state." & Chr(13) & Chr(10) &
                        "Switch the power supply OFF.",
                        ShowMessage.ShowMsgImage.Warning,
                        "PSU is switched ON")
                Timer_500ms.Enabled = True
                iADCCalibrationState = enum_ADCCalibrationState.CalibrationSucess
              End If

            Else
              iSomethingWentWrongTimer += 1
            End If

            '------------------------------------------------------------------------------
            '     DataStorage Mode
            '------------------------------------------------------------------------------

          Case enum_ADCCalibrationState.DataStorageRequestStatus
            ' Read FSP017_DataStorageStatus
            sFSP017_DataStorageStatus_Data = String.Empty
            ' The status poll is shared by every data-storage step: it reads FSP017 into the radio
            ' buttons and then jumps to whatever iADCCalibrationNextState the calling state set.
            iSomethingWentWrongTimer = 0

            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", CType(cbo_USINr.SelectedItem, Integer), CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP017_DataStorageStatus", ""))
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatusWaitAnswer

          Case enum_ADCCalibrationState.DataStorageRequestStatusWaitAnswer
            ' Check_Module_Status

            If (sFSP017_DataStorageStatus_Data <> String.Empty) Then

              ' 5 left most bits of the "Buffer size" define the value
              ' 2^5. bit .... 2^1 bit
              ' 0        1        0   => 2^2 = 4
              ' To define the buffer size we should take a number 2 and increase it the power of the 5 bit value as above:
              ' NumberOfMeasuredValues = 2 ^ 4 = 16

              ' ATTENTION, the buffer can store "Buffersize/2" values by datastorage
              ' Mean the datapair(Raw+Corrected value) is considered as single value and therefore the real number of the measured values should be reduced at least twice

              uiExpectedDataFromDataStorageModul = Convert.ToUInt32(Convert.ToUInt32("1", 16) << Convert.ToInt32(sFSP017_DataStorageStatus_Data.Substring(0, 2), 16))
              ' The line above shifts 1 left by the first two hex characters of the status, read
              ' as a number; a UInt32 shift uses only the low five bits of the count. This line
              ' halves the result because each stored value is a raw/corrected pair. For 05: 1 <<
              ' 5 = 32, halved to 16 values, which the decode states divide by.
              uiExpectedDataFromDataStorageModul = Convert.ToUInt32(uiExpectedDataFromDataStorageModul / 2)
              lbl_NumberOfMeasuredValues.Text = uiExpectedDataFromDataStorageModul.ToString

              ' Define the state of the trigger
              Dim liDataStorageModulStatus As UInt64 = Convert.ToUInt64(sFSP017_DataStorageStatus_Data.Substring(3, 1), 16)

              ' Trigger condition detected
              rdo_FSP017_TriggerConditionDetected.Checked = mod_Functions_CheckIfSpecificBitIsSet(liDataStorageModulStatus, enum_FSP017_DataStorageStatus.maskTriggerConditionDetected)
              ' These lines and the one above decode the fourth status character as one hex digit
              ' into the three radio buttons, which the check states below read instead of the
              ' reply string.
              rdo_FSP017_ReadComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(liDataStorageModulStatus, enum_FSP017_DataStorageStatus.maskReadCompleted)
              rdo_FSP017_WriteComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(liDataStorageModulStatus, enum_FSP017_DataStorageStatus.maskWriteCompleted)

              ' Jumps to the follow-up chosen by the state that started this poll.
              iADCCalibrationState = iADCCalibrationNextState
            Else
              iSomethingWentWrongTimer += 1
            End If

          Case enum_ADCCalibrationState.DataStorageRequestConfig
            ' Read FSP018_DataStorageCfg
            sFSP018_DataStorageCfg_Data = String.Empty
            ' The config is read fresh so the value cleared below starts from the module's current
            ' bits.
            iSomethingWentWrongTimer = 0

            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", ""))
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestConfigComplete

          Case enum_ADCCalibrationState.DataStorageRequestConfigComplete

            If (sFSP018_DataStorageCfg_Data <> String.Empty) Then
              iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestConfigProcessing
              ' The processing step is shared. Here it is followed by the forced trigger;
              ' CalibrationFailed uses it with AbortSuccess as follow-up to write the cleared
              ' config on the way out.
              iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageForcedTrigger1
            Else
              iSomethingWentWrongTimer += 1
            End If

          Case enum_ADCCalibrationState.DataStorageRequestConfigProcessing

            ' Check, if the response is correct
            If (sFSP018_DataStorageCfg_Data = String.Empty) Then
              ' An empty string is taken as 0 so the conversion below cannot fail; this covers the
              ' CalibrationFailed route, which enters here without a fresh read.
              sFSP018_DataStorageCfg_Data = "0"
            End If

            '------------------------------------------------------------

            Dim lValueToStringFSP018_DataStorageCfg = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)

            ' And Not with this mask keeps only bits 48-63 and the bits of 0xEEE. It clears bits
            ' 12-47 and bits 0, 4 and 8, which are the forced-trigger, write and trigger-source
            ' bits toggled later. For 0x123456789FFF the result is 0x000000000EEE.
            Dim lResetMask_FSP018_DataStorageCfg As UInt64 = Convert.ToUInt64("FFFFFFFFF111", 16)

            lValueToStringFSP018_DataStorageCfg = lValueToStringFSP018_DataStorageCfg And (Not lResetMask_FSP018_DataStorageCfg)

            ' Convert value back to string
            sFSP018_DataStorageCfg_Data =
              mod_Convert_LongToHexString(Convert.ToInt64(lValueToStringFSP018_DataStorageCfg), 12)


            ' Prepare configuration package in order to store in the DataStorage buffers 5 raw and 5 cleared values from each ADC1...4
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))

            ' The machine proceeds without waiting for the write to be acknowledged.
            iADCCalibrationState = iADCCalibrationNextState

          Case enum_ADCCalibrationState.DataStorageForcedTrigger1
            Dim lValueToStringFSP018_DataStorageCfg = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)

            ' Puts the SPI port into the first character of the config string (bits 44-47 of the
            ' 12 digits), which the processing step left at 0: index 2 gives 1 and index 3 gives
            ' 2.
            sFSP018_DataStorageCfg_Data = (CType(cbo_SPIPort.SelectedIndex - 1, Integer).ToString("X1")) & sFSP018_DataStorageCfg_Data.Substring(1)

            ' Set the external SPI port selection
            ' Prepare configuration package in order to store in the DataStorage buffers 5 raw and 5 cleared values from each ADC1...4
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageSetForcedTrigger1

          Case enum_ADCCalibrationState.DataStorageSetForcedTrigger1
            Dim lValueToStringFSP018_DataStorageCfg = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)

            ' Create activation mask for bit of the enumerator index
            Dim lActivationMask_FSP018_DataStorageCfg As UInt64 = Convert.ToUInt64("1", 16)
            ' Sets bit 0, the forced trigger; the next state clears it again, giving a one-tick
            ' pulse.
            lValueToStringFSP018_DataStorageCfg = lValueToStringFSP018_DataStorageCfg Or lActivationMask_FSP018_DataStorageCfg

            ' Convert value back to string
            sFSP018_DataStorageCfg_Data =
              mod_Convert_LongToHexString(Convert.ToInt64(lValueToStringFSP018_DataStorageCfg), 12)

            ' Prepare configuration package in order to store in the DataStorage buffers 5 raw and 5 cleared values from each ADC1...4
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageClearForcedTrigger1


          Case enum_ADCCalibrationState.DataStorageClearForcedTrigger1

            Dim lValueToStringFSP018_DataStorageCfg = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)

            ' Create activation mask for bit of the enumerator index
            Dim lClearMask_FSP018_DataStorageCfg As UInt64 = Convert.ToUInt64("1", 16)

            lValueToStringFSP018_DataStorageCfg = lValueToStringFSP018_DataStorageCfg And (Not lClearMask_FSP018_DataStorageCfg)

            ' Convert value back to string
            sFSP018_DataStorageCfg_Data =
              mod_Convert_LongToHexString(Convert.ToInt64(lValueToStringFSP018_DataStorageCfg), 12)

            ' Prepare configuration package in order to store in the DataStorage buffers 5 raw and 5 cleared values from each ADC1...4
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
            ' After the pulse, the status is polled until all three status bits read clear.
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
            iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageStatusCheckForcedTrigger1

          Case enum_ADCCalibrationState.DataStorageStatusCheckForcedTrigger1
            ' The measurement starts only from a fully clear status; otherwise the status is
            ' polled again, each poll costing a request tick, at least one reply tick and this
            ' check.
            If (rdo_FSP017_TriggerConditionDetected.Checked = False) And
               (rdo_FSP017_ReadComplete.Checked = False) And
               (rdo_FSP017_WriteComplete.Checked = False) Then
              iADCCalibrationState = enum_ADCCalibrationState.DataStorageStartFirstMeasureCycle
            Else
              ' wait
              iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
              iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageStatusCheckForcedTrigger1
            End If

          Case enum_ADCCalibrationState.DataStorageStartFirstMeasureCycle

            ' Set the trigger source bit 0x100

            Dim lValueToStringFSP018_DataStorageCfg = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)

            ' Create activation mask for bit of the enumerator index
            Dim lActivationMask_FSP018_DataStorageCfg As UInt64 = Convert.ToUInt64("100", 16)
            ' Sets bit 8 (0x100), the trigger source; the status is then polled until
            ' trigger-detected shows.
            lValueToStringFSP018_DataStorageCfg = lValueToStringFSP018_DataStorageCfg Or lActivationMask_FSP018_DataStorageCfg

            ' Convert value back to string
            sFSP018_DataStorageCfg_Data =
              mod_Convert_LongToHexString(Convert.ToInt64(lValueToStringFSP018_DataStorageCfg), 12)

            ' Prepare configuration package in order to store in the DataStorage buffers 5 raw and 5 cleared values from each ADC1...4
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))

            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
            iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageCheckStatusAfterStartFirstMeasureCycle

          Case enum_ADCCalibrationState.DataStorageCheckStatusAfterStartFirstMeasureCycle

            ' Polling continues until the trigger has been detected. Each poll re-arms the stall
            ' counter in DataStorageRequestStatus, so waiting for this bit does not count toward
            ' the stall limit; only an unanswered single poll does.
            If (rdo_FSP017_TriggerConditionDetected.Checked = True) Then
              iADCCalibrationState = enum_ADCCalibrationState.DataStorageStartDataTransfer
            Else
              iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
              iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageCheckStatusAfterStartFirstMeasureCycle
            End If

          Case enum_ADCCalibrationState.DataStorageStartDataTransfer

            ' Clear trigger source in the bitmap

            Dim lValueToStringFSP018_DataStorageCfg = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)

            ' Create activation mask for bit of the enumerator index
            Dim lActivationMask_FSP018_DataStorageCfg As UInt64 = Convert.ToUInt64("100", 16)
            ' Clears the trigger-source bit again; the status is then polled until write-complete
            ' shows.
            lValueToStringFSP018_DataStorageCfg = lValueToStringFSP018_DataStorageCfg And (Not lActivationMask_FSP018_DataStorageCfg)

            ' Convert value back to string
            sFSP018_DataStorageCfg_Data =
              mod_Convert_LongToHexString(Convert.ToInt64(lValueToStringFSP018_DataStorageCfg), 12)

            ' Prepare configuration package in order to store in the DataStorage buffers 5 raw and 5 cleared values from each ADC1...4
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
            iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageCheckStatusAfterDataTransfer

          Case enum_ADCCalibrationState.DataStorageCheckStatusAfterDataTransfer
            If (rdo_FSP017_WriteComplete.Checked = True) Then
              iADCCalibrationState = enum_ADCCalibrationState.DataStorageSetWriteFinished
            Else

              iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
              iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageCheckStatusAfterDataTransfer
            End If

          Case enum_ADCCalibrationState.DataStorageSetWriteFinished

            ' Set trigger source to write command  
            Dim lValueToStringFSP018_DataStorageCfg = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)

            ' Create activation mask for bit of the enumerator index
            Dim lActivationMask_FSP018_DataStorageCfg As UInt64 = Convert.ToUInt64("10", 16)
            ' Sets bit 4 (0x10), the write-command bit, once the buffer reports write-complete.
            lValueToStringFSP018_DataStorageCfg = lValueToStringFSP018_DataStorageCfg Or lActivationMask_FSP018_DataStorageCfg

            ' Convert value back to string
            sFSP018_DataStorageCfg_Data =
              mod_Convert_LongToHexString(Convert.ToInt64(lValueToStringFSP018_DataStorageCfg), 12)

            ' Prepare configuration package in order to store in the DataStorage buffers 5 raw and 5 cleared values from each ADC1...4
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       CType(cbo_USINr.SelectedItem, Integer),
                                                                       CType(cbo_ModuleNr.SelectedItem, Integer),
                                                                       "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageStartTransferData

          Case enum_ADCCalibrationState.DataStorageStartTransferData

            ' Writes the selected USI number, converted with width 2, to the synchronized stream
            ' register FSP225 at USI 0 and module 0; the next state reads FSP225 back as the
            ' sample data.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                       0, 0,
                                                                       "FSP225_SW_HighSpeedStream_Synchronized",
                                                                       mod_Convert_LongToHexString(Convert.ToInt64(cbo_USINr.SelectedItem), 2)))

            iADCCalibrationState = enum_ADCCalibrationState.DataStorageTransferDataToHost

          Case enum_ADCCalibrationState.DataStorageTransferDataToHost

            sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = String.Empty

            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                       0, 0,
                                                                        "FSP225_SW_HighSpeedStream_Synchronized", ""))
            ' The counter is reset here, after the read is queued, so the wait below counts from
            ' this request.
            iSomethingWentWrongTimer = 0
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageWaitAnswer

          Case enum_ADCCalibrationState.DataStorageWaitAnswer
            ' Jumps to the decoder chosen by the measurement step (DecodeADCOffset or
            ' DecodeADCGain), with the whole stream in the reply string.
            If (sMFU_FSP225_SWHighSpeedStreamSynchronized_Data <> String.Empty) Then
              ' got an answer, next state
              iADCCalibrationState = iADCCalibrationDecodeState
            Else
              iSomethingWentWrongTimer += 1
            End If

            '------------------------------------------------------------------------------
            '     ADC  offset
            '------------------------------------------------------------------------------

          Case enum_ADCCalibrationState.DataForFactoryBinnedOffsetSetupMeasurement
            ' Pass-through state; the measurement setup starts on the next tick.
            iADCCalibrationState = enum_ADCCalibrationState.ADCOffsetStartMeasurement

          Case enum_ADCCalibrationState.ADCOffsetStartMeasurement
            lst_lADCGains.Clear()
            lst_lADCOffsets.Clear()
            ' Neutral values are set first: a gain of 16384 is 1.000000 on the scale
            ' SetupADCGainReady displays (gain / 16384), and the offset is 0. The module is
            ' programmed with these before the offset is measured.
            lst_lADCGains.Add(16384)
            lst_lADCGains.Add(16384)
            lst_lADCGains.Add(16384)
            lst_lADCGains.Add(16384)

            lst_lADCOffsets.Add(0)
            lst_lADCOffsets.Add(0)
            lst_lADCOffsets.Add(0)
            lst_lADCOffsets.Add(0)

            ' Restarts the content rotation used in SetupEndOk, which advances it by one on each
            ' of its three passes in a run.
            iEEPROMContentToProgramm = 0

            iADCCalibrationState = enum_ADCCalibrationState.SetupEndOk
            ' SetupEndOk writes these neutral values to the EEPROM, and WaitWriteEndOrTimeout then
            ' continues with the 50 ohm prompt.
            iADCCalibrationNextState = enum_ADCCalibrationState.ADCOffsetConnect50OhmLoad

          Case enum_ADCCalibrationState.ADCOffsetConnect50OhmLoad
            ' Please connect 50 Ohms reference load between ADC input and GND.

            Timer_500ms.Enabled = False
            ' OK starts a data storage measurement; Cancel ends the run through CalibrationFailed.
            If ShowMsg("Please connect 50 Ohms resistors between the 4 ADC inputs and GND. ",
                          "Click """"Contiunue"""".",
                          ShowMessage.ShowMsgImage.Critical,
                          ShowMessage.ShowMsgButtons.OKCancel,
                          ShowMessage.ShowMsgDefaultButton.Button3,
                          "Offset measurement") = DialogResult.OK Then

              iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
              iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageRequestConfig
              ' The measurement chain is: status poll, config read, forced trigger pulse, trigger,
              ' transfer, stream read, and finally this decode state.
              iADCCalibrationDecodeState = enum_ADCCalibrationState.DecodeADCOffset
            Else

              iADCCalibrationState = enum_ADCCalibrationState.CalibrationFailed

            End If
            Timer_500ms.Enabled = True

          Case enum_ADCCalibrationState.DecodeADCOffset

            ' The offsets are rebuilt from the new stream; their starting values from
            ' ADCOffsetStartMeasurement are discarded.
            lst_lADCOffsets(0) = 0
            lst_lADCOffsets(1) = 0
            lst_lADCOffsets(2) = 0
            lst_lADCOffsets(3) = 0

            Dim lstrSingleDataStorageSample As String = String.Empty

            ' Consumes the stream 16 hex characters at a time; a trailing piece shorter than 16 is
            ' ignored. Each piece holds four 4-digit words, one per channel in enum_Axis order X,
            ' Y, Z, V.
            While (Not (sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length < 16))
              lstrSingleDataStorageSample = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 16)

              ' Convert.ToInt16 with base 16 reads the word as two's complement, so FFFF is -1 and
              ' 7FFF is 32767. A piece 0005FFFF00100000 adds 5, -1, 16 and 0.
              lst_lADCOffsets(enum_Axis.X) += Convert.ToInt16(lstrSingleDataStorageSample.Substring(0, 4), 16)
              lst_lADCOffsets(enum_Axis.Y) += Convert.ToInt16(lstrSingleDataStorageSample.Substring(4, 4), 16)
              lst_lADCOffsets(enum_Axis.Z) += Convert.ToInt16(lstrSingleDataStorageSample.Substring(8, 4), 16)
              lst_lADCOffsets(enum_Axis.V) += Convert.ToInt16(lstrSingleDataStorageSample.Substring(12, 4), 16)

              ' Drops the consumed piece, so the reply string is empty once decoding ends.
              sMFU_FSP225_SWHighSpeedStreamSynchronized_Data =
                sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(16, sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 16)
            End While

            ' Averages each channel as its sum divided by the expected value count from the FSP017
            ' status; for example, a sum of 80 over 16 values gives 5.
            lst_lADCOffsets(enum_Axis.X) = lst_lADCOffsets(enum_Axis.X) / uiExpectedDataFromDataStorageModul
            lst_lADCOffsets(enum_Axis.Y) = lst_lADCOffsets(enum_Axis.Y) / uiExpectedDataFromDataStorageModul
            lst_lADCOffsets(enum_Axis.Z) = lst_lADCOffsets(enum_Axis.Z) / uiExpectedDataFromDataStorageModul
            lst_lADCOffsets(enum_Axis.V) = lst_lADCOffsets(enum_Axis.V) / uiExpectedDataFromDataStorageModul

            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
            ' The status is polled once more before the result is shown.
            iADCCalibrationNextState = enum_ADCCalibrationState.SetupRawADCAverageOffsetGainReady

          Case enum_ADCCalibrationState.SetupRawADCAverageOffsetGainReady
            ' Each offset is displayed as the average raw offset times cdADS8584SLSB_16Bits20V,
            ' with six decimals.
            lbl_Offset_ADC1.Text = Convert.ToDouble(lst_lADCOffsets(enum_Axis.X) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
            lbl_Offset_ADC2.Text = Convert.ToDouble(lst_lADCOffsets(enum_Axis.Y) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
            lbl_Offset_ADC3.Text = Convert.ToDouble(lst_lADCOffsets(enum_Axis.Z) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
            lbl_Offset_ADC4.Text = Convert.ToDouble(lst_lADCOffsets(enum_Axis.V) * cdADS8584SLSB_16Bits20V).ToString("00.000000")

            ' ------------------------------------------------------------------------------
            '     ADC gain
            ' ------------------------------------------------------------------------------
            iADCCalibrationState = enum_ADCCalibrationState.SetupEndOk
            ' The measured offsets are written to the EEPROM, with the gains still at 16384,
            ' before the gain prompt appears.
            iADCCalibrationNextState = enum_ADCCalibrationState.ADCGainStartMeasurement

          Case enum_ADCCalibrationState.ADCGainStartMeasurement
            Timer_500ms.Enabled = False
            ' Uses the same prompt pattern as the offset step; the reference voltage text is shown
            ' here and used again in DecodeADCGain.
            If ShowMsg("Please connect a " + tbo_ReferenceVoltage.Text + " volts reference to the 4 ADC input.",
                          "Click """"Contiunue"""".",
                          ShowMessage.ShowMsgImage.Critical,
                          ShowMessage.ShowMsgButtons.OKCancel,
                          ShowMessage.ShowMsgDefaultButton.Button3,
                          "Gain measurement") = DialogResult.OK Then

              iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
              iADCCalibrationNextState = enum_ADCCalibrationState.DataStorageRequestConfig
              iADCCalibrationDecodeState = enum_ADCCalibrationState.DecodeADCGain

            Else
              ' Stopped by the operator
              iADCCalibrationState = enum_ADCCalibrationState.CalibrationFailed

            End If
            Timer_500ms.Enabled = True

          Case enum_ADCCalibrationState.DecodeADCGain

            ' Gains are first used as raw sums, then replaced by the computed factor.
            lst_lADCGains(0) = 0
            lst_lADCGains(1) = 0
            lst_lADCGains(2) = 0
            lst_lADCGains(3) = 0

            Dim lstrSingleDataStorageSample As String = String.Empty

            While (Not (sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length < 16))
              lstrSingleDataStorageSample = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 16)

              ' Uses the same 16-character walk and signed 16-bit parsing as DecodeADCOffset.
              lst_lADCGains(enum_Axis.X) += Convert.ToInt32(Convert.ToInt16(lstrSingleDataStorageSample.Substring(0, 4), 16))
              lst_lADCGains(enum_Axis.Y) += Convert.ToInt32(Convert.ToInt16(lstrSingleDataStorageSample.Substring(4, 4), 16))
              lst_lADCGains(enum_Axis.Z) += Convert.ToInt32(Convert.ToInt16(lstrSingleDataStorageSample.Substring(8, 4), 16))
              lst_lADCGains(enum_Axis.V) += Convert.ToInt32(Convert.ToInt16(lstrSingleDataStorageSample.Substring(12, 4), 16))


              sMFU_FSP225_SWHighSpeedStreamSynchronized_Data =
                sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(16, sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 16)
            End While

            ' Expected reading for the reference: its value divided by 10, times 32767, so 10 maps
            ' to 32767 and 5 maps to 16383.5.
            Dim dADCTargetGain = (mod_Convert_StringToDouble(tbo_ReferenceVoltage.Text) / 10) * 32767

            ' Gain factor on the 16384 = 1.0 scale: the target divided by the channel's average
            ' reading, times 16384. With a target of 16383.5 and an average of 16000, 16383.5 /
            ' 16000 * 16384 is about 16776.7.
            lst_lADCGains(enum_Axis.X) = (Convert.ToDouble(dADCTargetGain / Convert.ToDouble(lst_lADCGains(enum_Axis.X) / uiExpectedDataFromDataStorageModul)) * 16384)
            lst_lADCGains(enum_Axis.Y) = (Convert.ToDouble(dADCTargetGain / Convert.ToDouble(lst_lADCGains(enum_Axis.Y) / uiExpectedDataFromDataStorageModul)) * 16384)
            lst_lADCGains(enum_Axis.Z) = (Convert.ToDouble(dADCTargetGain / Convert.ToDouble(lst_lADCGains(enum_Axis.Z) / uiExpectedDataFromDataStorageModul)) * 16384)
            lst_lADCGains(enum_Axis.V) = (Convert.ToDouble(dADCTargetGain / Convert.ToDouble(lst_lADCGains(enum_Axis.V) / uiExpectedDataFromDataStorageModul)) * 16384)


            ' Apply gain limits

            For i = 0 To (lst_lADCGains.Count - 1)
              ' Results are clamped to 512..65535, so the factor stays between 0.03125 and just
              ' under 4 on the 16384 scale and fits the four hex digits written to the EEPROM.
              If (lst_lADCGains(i) > 65535) Then
                lst_lADCGains(i) = 65535
              ElseIf (lst_lADCGains(i) < 512) Then
                lst_lADCGains(i) = 512
              End If
            Next

            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestStatus
            iADCCalibrationNextState = enum_ADCCalibrationState.SetupADCGainReady

          Case enum_ADCCalibrationState.SetupADCGainReady
            ' Gains are shown on the same scale, so a gain of 16777 displays as 01.023987.
            lbl_Gain_ADC1.Text = Convert.ToDouble(lst_lADCGains(enum_Axis.X) / 16384).ToString("00.000000")
            lbl_Gain_ADC2.Text = Convert.ToDouble(lst_lADCGains(enum_Axis.Y) / 16384).ToString("00.000000")
            lbl_Gain_ADC3.Text = Convert.ToDouble(lst_lADCGains(enum_Axis.Z) / 16384).ToString("00.000000")
            lbl_Gain_ADC4.Text = Convert.ToDouble(lst_lADCGains(enum_Axis.V) / 16384).ToString("00.000000")
            iADCCalibrationState = enum_ADCCalibrationState.SetupEndOk
            ' The follow-up after the final write is CalibrationFailed, which serves as the
            ' cleanup route (reset the FSP018 config, then AbortSuccess) for a finished run as
            ' well.
            iADCCalibrationNextState = enum_ADCCalibrationState.CalibrationFailed


            '------------------------------------------------------------------------------
            '  Adjustement - End session
            '------------------------------------------------------------------------------

          Case enum_ADCCalibrationState.SetupEndOk

            ' Averages the four channels into one offset and one gain. The division gives a Double
            ' that is rounded when stored in Int64; for example, offsets 10, 11, 12 and 12 give
            ' 11.25 and so 11.
            Dim lOffset As Int64 = (lst_lADCOffsets(enum_Axis.X) + lst_lADCOffsets(enum_Axis.Y) + lst_lADCOffsets(enum_Axis.Z) + lst_lADCOffsets(enum_Axis.V)) / 4
            Dim lGain As Int64 = (lst_lADCGains(enum_Axis.X) + lst_lADCGains(enum_Axis.Y) + lst_lADCGains(enum_Axis.Z) + lst_lADCGains(enum_Axis.V)) / 4

            ' With the single-channel option, the first channel's values are used instead of the
            ' average.
            If (chk_CalibrateWithSingleChannel1.Checked = True) Then
              lOffset = lst_lADCOffsets(enum_Axis.X)
              lGain = lst_lADCGains(enum_Axis.X)
            End If

            ' The gain is written as hex, padded to four digits and cut to its last four; for
            ' example, 16384 gives 4000 and 16777 gives 4189.
            Dim sadContVal As String = lGain.ToString("X").PadLeft(4, "0")
            sadContVal = sadContVal.Substring(sadContVal.Length - 4)
            lst_sEEPROMWriteAddress.Clear()
            lst_sEEPROMWriteData.Clear()

            ' Address 02 receives the gain and address 04 the negated offset.
            lst_sEEPROMWriteAddress.Add("02")
            lst_sEEPROMWriteData.Add(sadContVal)
            lst_sEEPROMWriteAddress.Add("04")

            ' The offset is stored negated as a 16-bit two's complement word, so 11 becomes -11
            ' and is written as FFF5. Convert.ToInt16 throws OverflowException for values outside
            ' -32768..32767.
            lOffset *= -1
            lst_sEEPROMWriteData.Add(Convert.ToInt16(Convert.ToInt32(lOffset)).ToString("X4"))

            Dim lcCorrGainY As Int64
            Dim lcCorrOffsetY_Thresh As Int64

            ' Chooses the values for addresses 06 to 14 and advances the rotation by one, so three
            ' passes through this state cycle through the three content modes. The offset used
            ' here is already negated.
            Select Case iEEPROMContentToProgramm
              Case enum_EEPROMContentToProgrammState.OrginalCalibration
                lcCorrOffsetY_Thresh = lOffset

                lcCorrGainY = lGain
                iEEPROMContentToProgramm = enum_EEPROMContentToProgrammState.RoundRobinMeasurement_dBmThreshNoOffset
              Case enum_EEPROMContentToProgrammState.RoundRobinMeasurement_dBmThreshNoOffset
                ' This mode writes the neutral gain 16384 together with the measured offset.
                lcCorrGainY = Convert.ToInt64(16384)

                lcCorrOffsetY_Thresh = lOffset

                iEEPROMContentToProgramm = enum_EEPROMContentToProgrammState.RoundRobinMeasurement_FixedThreshWithOffset

              Case enum_EEPROMContentToProgrammState.RoundRobinMeasurement_FixedThreshWithOffset

                lcCorrOffsetY_Thresh = lOffset

                ' This mode scales the gain by 14895 / 16384: a gain of 16384 gives 14895, and
                ' 17000 gives about 15455.
                lcCorrGainY = Convert.ToInt64(((lGain / 16384) * 14895))

                iEEPROMContentToProgramm = enum_EEPROMContentToProgrammState.OrginalCalibration
            End Select

            ' The selected gain is formatted like sadContVal, keeping the last four hex digits.
            Dim lsadThreshVal As String = lcCorrGainY.ToString("X").PadLeft(4, "0")

            sadContVal = sadContVal.Substring(sadContVal.Length - 4)
            lsadThreshVal = lsadThreshVal.Substring(lsadThreshVal.Length - 4)


            ' Four identical pairs follow at 06/08, 0A/0C, 0E/10 and 12/14, each a gain word then
            ' an offset word; with addresses 02 and 04 this makes ten list entries.
            lst_sEEPROMWriteAddress.Add("06")
            lst_sEEPROMWriteData.Add(lsadThreshVal)
            lst_sEEPROMWriteAddress.Add("08")
            lst_sEEPROMWriteData.Add(Convert.ToInt16(lcCorrOffsetY_Thresh).ToString("X4"))

            lst_sEEPROMWriteAddress.Add("0A")

            lst_sEEPROMWriteData.Add(lsadThreshVal)

            lst_sEEPROMWriteAddress.Add("0C")
            lst_sEEPROMWriteData.Add(Convert.ToInt16(lcCorrOffsetY_Thresh).ToString("X4"))

            lst_sEEPROMWriteAddress.Add("0E")

            lst_sEEPROMWriteData.Add(lsadThreshVal)

            lst_sEEPROMWriteAddress.Add("10")
            lst_sEEPROMWriteData.Add(Convert.ToInt16(lcCorrOffsetY_Thresh).ToString("X4"))

            lst_sEEPROMWriteAddress.Add("12")
            lst_sEEPROMWriteData.Add(lsadThreshVal)
            lst_sEEPROMWriteAddress.Add("14")
            lst_sEEPROMWriteData.Add(Convert.ToInt16(lcCorrOffsetY_Thresh).ToString("X4"))


            '------------------------
            iProgramEEPROMState = enum_ProgEEPROMState.ButtonProgEECfg__Click

            ' The EEPROM machine was started on the line above. Because it runs before this Select
            ' Case, it takes its first step on the next tick.
            iADCCalibrationState = enum_ADCCalibrationState.WaitWriteEndOrTimeout

          Case enum_ADCCalibrationState.WaitWriteEndOrTimeout
            ' Waits until the EEPROM state's numeric value is 0. If the write was not aborted,
            ' btn_ReadOffsetsGains_Click is called directly before moving to the stored follow-up
            ' state.
            If (iProgramEEPROMState = 0) Then

              If (bEEPROMProgrammingAbborted = False) Then
                btn_ReadOffsetsGains_Click(Me, EventArgs.Empty)
                iADCCalibrationState = iADCCalibrationNextState

              Else
                ' An aborted write ends the calibration through the cleanup route.
                iADCCalibrationState = enum_ADCCalibrationState.CalibrationFailed
              End If

            End If

          Case enum_ADCCalibrationState.SomethingWentWrong
            ' Shows the states captured when the stall limit was exceeded, then resets the counter
            ' so the cleanup states start counting from 0.
            Timer_500ms.Enabled = False
            If (Convert.ToBoolean(ShowMsg("Something went wrong." & Chr(13) & Chr(10) &
                        "The calibration process is therefore aborted." & Chr(13) & Chr(10) &
                        "iEEPROMContentToProgrammState: {" & System.Enum.GetName(GetType(enum_EEPROMContentToProgrammState), iSomethingWentWrongInEEPROMContentToProgrammState) & "}" & Chr(13) & Chr(10) &
                        "iProgramEEPROMState: {" & System.Enum.GetName(GetType(enum_ProgEEPROMState), iSomethingWentWrongInProgramEEPROMState) & "}" & Chr(13) & Chr(10) &
                        "iADCCalibrationState: {" & System.Enum.GetName(GetType(enum_ADCCalibrationState), iSomethingWentWrongInADCCalibrationState) & "}",
                        ShowMessage.ShowMsgButtons.OK,
                        "Something went wrong",
                        ShowMessage.ShowMsgImage.Critical))) Then

            End If
            Timer_500ms.Enabled = True

            iSomethingWentWrongTimer = 0

            iADCCalibrationState = enum_ADCCalibrationState.CalibrationFailed

          ' Reports the captured calibration state, then takes the same cleanup route.
          Case enum_ADCCalibrationState.MeasurementAborted
            Timer_500ms.Enabled = False
            If (Convert.ToBoolean(ShowMsg("The data measurement was stopped manually." & Chr(13) & Chr(10) &
                        "The process is therefore aborted." & Chr(13) & Chr(10) &
                        "iADCCalibrationState: {" & System.Enum.GetName(GetType(enum_ADCCalibrationState), iSomethingWentWrongInADCCalibrationState) & "}",
                        ShowMessage.ShowMsgButtons.OK,
                        "Stopped manually",
                        ShowMessage.ShowMsgImage.Critical))) Then

            End If
            Timer_500ms.Enabled = True

            iSomethingWentWrongTimer = 0

            iADCCalibrationState = enum_ADCCalibrationState.CalibrationFailed


          Case enum_ADCCalibrationState.CalibrationFailed

            ' Cleanup: forces the EEPROM machine to Idle, then writes the cleared FSP018 config
            ' through the shared processing state, which continues to AbortSuccess.
            iProgramEEPROMState = enum_ProgEEPROMState.Idle
            iADCCalibrationState = enum_ADCCalibrationState.DataStorageRequestConfigProcessing
            iADCCalibrationNextState = enum_ADCCalibrationState.AbortSuccess

          Case enum_ADCCalibrationState.CalibrationSucess

            ' Used for runs ended by a check or a message rather than an error. It skips the
            ' FSP018 reset and goes straight to restoring the controls.
            iADCCalibrationState = enum_ADCCalibrationState.AbortSuccess

        End Select

      End If


    End If
  End Sub

#End Region

End Class
End Namespace
