' Decodes hexadecimal reply telegrams from one module, identified by its USI card number and
' module number, and turns them into form state: status and interlock labels, interlock list rows,
' supply and comparator voltages, controller live-view values, SPI hub channel state and water
' flow readings. A single handler checks the module position and picks a branch by the FSP number
' in the reply. Each branch slices fixed character ranges out of e.sData and converts them with
' Convert and a fixed scale factor. Most display work runs only while the matching live-view
' checkbox is ticked, but some branches store values in form fields and arrays that other branches
' read later. The FSP106 branch fills bArraySPIModuleAvailable and may request an FSP096 read,
' whose reply depends on that array, and the FSP052 colouring reads threshold labels that the
' FSP051 branch writes.
Option Explicit On

Imports System.IO.Ports
Imports System.Timers
Imports System.Windows.Forms
Imports NationalInstruments
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_5
    Inherits Form

#Region "EventHandlers and Delegates Definition"

    ''' <summary>
    ''' Handles one reply event. e.iUSINr and e.iModuleNr identify the module, e.iFSP selects the
    ''' branch, and e.sData holds the payload as a string of hex digits whose character offsets are
    ''' fixed for each FSP. Each branch reads only its own slices. A payload shorter than the
    ''' highest offset a branch uses makes Substring throw ArgumentOutOfRangeException, and a
    ''' non-hex character makes Convert throw FormatException; neither exception is caught in this
    ''' method.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        ' Holds the direct-measurement voltage of the comparator slot being processed in the
        ' FSP052 branch; no other branch uses it.
        Dim dDirectMeasValue As Double

        ' Replies from any other USI card or module slot skip all decoding. They still reach
        ' DataLogger_Fill at the end, so the logger is filled on every event this form receives.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then
            '#### Notice:
            '#### Only the one Function Block Pointer is tested for which the UserSentItData-Event is raised!
            '#### COMPLETION FUNCTION BLOCKS using this Event MUST use just the ONE Module FSP Command!!!
            Select Case e.iFSP
                ' Each Case expression is a runtime call rather than a constant, so Select Case
                ' evaluates them from the top until one equals e.iFSP. A reply for a later FSP
                ' therefore calls mod_Convert_FSPStringIntoInteger once for each Case above it.
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' The FSP001 branch does nothing at all while the environment live view is
                    ' unticked, because the status word is parsed only inside this check.
                    If chk_EnvironmentLiveView.Checked Then
                        Dim liStatusWordUSICard As ULong
                        ' The whole payload is parsed as one unsigned hex number, so it may carry
                        ' at most 16 hex digits. The bit numbers below count from the least
                        ' significant bit of that value.
                        liStatusWordUSICard = Convert.ToUInt64(e.sData, 16)

                        ' Each single-bit test below drives one label: a set bit gives the green
                        ' colour and the first text, a clear bit gives the coral colour and the
                        ' second text. Bits 23, 22, 21, 20, 8, 5, 2 and 1 are shown; the other
                        ' bits of the word are not displayed.
                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 23) = True Then
                            lbl_MainContactorClosed.BackColor =
                                ProjectWideConstants.cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            lbl_MainContactorClosed.BackColor =
                                ProjectWideConstants.cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 22) = True Then
                            lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                        Else
                            lbl_ExtControllerLock.BackColor =
                                ProjectWideConstants.cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 21) = True Then
                            lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 20) = True Then
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 8) = True Then
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 5) = True Then
                            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_NoInterlock.Text = "Tripline OK"
                        Else
                            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_NoInterlock.Text = "Tripline tripped"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 2) = True Then
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(liStatusWordUSICard, 1) = True Then
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If

                        ' The value returned for position 16 selects the power supply status text.
                        ' For instance, a returned 5 shows "Unit is On" in green. The colours fall
                        ' into three groups: green for 5 and 7, yellow for 3, 4 and 8, and coral
                        ' for every other listed code.
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(liStatusWordUSICard, 16)
                            Case 0
                                lbl_PowerSupplyStatus.Text = "No Status Readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 1
                                lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 2
                                lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 3
                                lbl_PowerSupplyStatus.Text = "Charging Capacitor Bank"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 4
                                lbl_PowerSupplyStatus.Text = "Switching Unit On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 5
                                lbl_PowerSupplyStatus.Text = "Unit is On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 6
                                lbl_PowerSupplyStatus.Text = "Controller Locked"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 7
                                lbl_PowerSupplyStatus.Text = "Controller Enabled"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 8
                                lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 9
                                lbl_PowerSupplyStatus.Text = "Contr. disab. by Software"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 10
                                lbl_PowerSupplyStatus.Text = "Controller disab. Externally"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 11
                                lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 14
                                lbl_PowerSupplyStatus.Text = "Power On Reset"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 15
                                lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            ' Catches every value that has no Case of its own, such as 12 or 13.
                            ' It shows the same coral label as code 0, with the word "readable" in
                            ' lower case.
                            Case Else
                                lbl_PowerSupplyStatus.Text = "No Status readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                        End Select
                    End If

                ' The payload carries two 40-bit fields of 10 hex digits each. Characters 0 to 9
                ' hold the interlock bits and characters 10 to 19 hold the conditionally armed
                ' bits. Bit i of each field belongs to interlock i. This branch runs whether or
                ' not any live-view checkbox is ticked.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    Dim luiModuleInterlock As ULong
                    Dim luiModuleConditionallyArmed As ULong
                    luiModuleInterlock = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    luiModuleConditionallyArmed = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    For liInterlockCounter As Integer = 0 To ciNumberOfModuleInterlocks - 1
                        ' The armed flag comes before the interlock flag in the argument list,
                        ' which is the reverse of the order in which the two fields appear in the
                        ' payload.
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(
                            liInterlockCounter,
                            mod_Functions_CheckIfSpecificBitIsSet(luiModuleConditionallyArmed,
                                                                  liInterlockCounter),
                            mod_Functions_CheckIfSpecificBitIsSet(luiModuleInterlock, liInterlockCounter))
                    Next
                    ' Redraws the list once, after all rows are written, rather than once per row.
                    InterlocklistControl.RefreshInterlockList()

                ' The whole payload is one hex number in which bit i gives interlock i its
                ' hardware-jumper value. The bit is passed on exactly as read, without inversion,
                ' and the branch ignores the live-view checkboxes.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    Dim luiInterlocksNOTArmedByHWJumper As ULong

                    luiInterlocksNOTArmedByHWJumper = Convert.ToUInt64(e.sData, 16)

                    For liInterlockCou As Integer = 0 To ciNumberOfModuleInterlocks - 1
                        InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(liInterlockCou,
                                                                                                         mod_Functions_CheckIfSpecificBitIsSet(
                                                                                                             luiInterlocksNOTArmedByHWJumper,
                                                                                                             liInterlockCou))
                    Next
                    InterlocklistControl.RefreshInterlockList()

                ' The extension module serial occupies characters 4 to 11 and the main board
                ' serial characters 16 to 23, so the payload needs at least 24 characters.
                ' Characters 0 to 3 and 12 to 15 are not read.
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    Dim lstrExtensionModuleSerialNumber As String
                    Dim lstrMotherModuleSerialNumber As String

                    '#### Producing first the Extension Module Serial Number (according to main Module Interrogation file)!!!
                    '#### Producing the Motherboards Serial Number
                    lstrExtensionModuleSerialNumber = e.sData.Substring(4, 8)
                    lstrMotherModuleSerialNumber = e.sData.Substring(16, 8)

                    ' Only the labels depend on the live view. The extension serial is always
                    ' extracted, because the visibility decision that follows needs it.
                    If chk_EnvironmentLiveView.Checked Then
                        lbl_ExtensionModuleReadSN.Text = e.sData.Substring(4, 8)
                        lbl_ICMReadSN.Text = e.sData.Substring(16, 8)

                        ' Each serial is compared with its expected text box as an exact string. A
                        ' lower-case hex digit or a stray space in the box therefore turns the
                        ' label coral even when the digits agree.
                        If lbl_ExtensionModuleReadSN.Text = tbo_ExpectedExtensionModuleSN.Text Then
                            lbl_ExtensionModuleReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                        Else
                            lbl_ExtensionModuleReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                        End If

                        If lbl_ICMReadSN.Text = tbo_ExpectedICM_SN.Text Then
                            lbl_ICMReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                        Else
                            lbl_ICMReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                        End If
                    End If

                    '#### Checking now for an SPI extension conventional or SPI Channel - respectively
                    If lstrExtensionModuleSerialNumber <> "00000000" Then
                        ' An extension serial of eight zeros hides the selector and its label; any
                        ' other value shows them. This runs whether or not the live view is
                        ' ticked, so the panel layout follows each serial number reply.
                        lbl_OptExtD14_OptSigSel.Visible = True
                        CType(muxc_OptExtD14_OptSigSel, Control).Visible = True
                    Else
                        lbl_OptExtD14_OptSigSel.Visible = False
                        CType(muxc_OptExtD14_OptSigSel, Control).Visible = False
                    End If

                ' Three 40-bit fields of 10 hex digits each follow one another. Characters 0 to 9
                ' allow conditional enabling, 10 to 19 mask memorized interlocks and 20 to 29 mask
                ' pending interlocks, so the payload needs at least 30 characters.
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    Dim luiICModuleInterlocksMaskAllowed As ULong
                    Dim luiInterlocksMaskEnableMemorizedInterlock As ULong
                    Dim luiInterlocksMaskEnablePendingInterlock As ULong

                    luiICModuleInterlocksMaskAllowed = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    luiInterlocksMaskEnableMemorizedInterlock = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    luiInterlocksMaskEnablePendingInterlock = Convert.ToUInt64(e.sData.Substring(20, 10), 16)

                    ' Walks the interlocks from the highest index down to 0. Each pass points
                    ' piInterlockBitIndex at the row, loads that row into the control's interlock
                    ' properties, overwrites only the three flag properties, and then copies the
                    ' properties back. Skipping the load would write the previous row's values
                    ' into this row's other columns. This branch issues no list refresh.
                    For liInterlockCou As Integer = ciNumberOfModuleInterlocks - 1 To 0 Step -1
                        '#### Assigning the interlock index of the still unknown interlock in the module depending on the module's position
                        InterlocklistControl.piInterlockBitIndex = liInterlockCou
                        '#### call to the procedure which reads all other column's data into the Interlockvariables - except liInterlockIndex!
                        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                        '#### Now assigning the data of the interlocklist's column 3 to 5 into the interlock's variables
                        InterlocklistControl.pbInterlockConditionallyEnabled =
                            mod_Functions_CheckIfSpecificBitIsSet(luiICModuleInterlocksMaskAllowed, liInterlockCou)

                        ' Both capture flags are the inverse of their mask bits. With a memorized
                        ' mask field of &H4, bit 2 is set, so interlock 2 gets
                        ' pbCaptureMemorizedInterlock = False and every interlock whose bit is
                        ' clear gets True.
                        InterlocklistControl.pbCaptureMemorizedInterlock =
                            Not mod_Functions_CheckIfSpecificBitIsSet(luiInterlocksMaskEnableMemorizedInterlock,
                                                                      liInterlockCou)
                        ' The pending mask follows the same inverted rule as the memorized mask.
                        ' The conditionally enabled flag above is the only one of the three taken
                        ' without inversion.
                        InterlocklistControl.pbCapturePendingInterlock =
                            Not mod_Functions_CheckIfSpecificBitIsSet(luiInterlocksMaskEnablePendingInterlock,
                                                                      liInterlockCou)

                        InterlocklistControl.CopyInterlockIntoInterlockList()
                    Next

                ' Seven signed 16-bit readings of 4 hex digits sit at characters 0, 4, 8, 16, 20,
                ' 24 and 28; characters 12 to 15 are skipped, so the payload needs at least 32
                ' characters. Convert.ToInt16 with base 16 reads two's complement: "2000" gives
                ' 8192 × 0.00030517578125 = 2.5, and "E000" gives −8192, or −2.5. The seven form
                ' fields are updated on every reply, and only the labels depend on the live view.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    dModuleAnalogPowerPos2_75V = Convert.ToInt16(e.sData.Substring(0, 4), 16) *
                                                 0.00030517578125
                    ' The two 12.0 V fields carry the extra factor 1.524 on top of the common
                    ' scale. A raw "E000" therefore becomes −2.5 × 1.524 = −3.81, and the largest
                    ' positive raw value, 32767, becomes about 9.9997 × 1.524 ≈ 15.24.
                    dModuleAnalogPowerNeg12_0V = Convert.ToInt16(e.sData.Substring(4, 4), 16) *
                                                 0.00030517578125 * 1.524
                    dModuleAnalogPowerPos12_0V = Convert.ToInt16(e.sData.Substring(8, 4), 16) *
                                                 0.00030517578125 * 1.524
                    dModuleDigitalPowerPos5_0V = Convert.ToInt16(e.sData.Substring(16, 4), 16) *
                                                 0.00030517578125
                    dModuleDigitalPowerPos3_3V = Convert.ToInt16(e.sData.Substring(20, 4), 16) *
                                                 0.00030517578125
                    dModuleDigitalPowerPos2_5V = Convert.ToInt16(e.sData.Substring(24, 4), 16) *
                                                 0.00030517578125
                    dModuleDigitalPowerPos1_2V = Convert.ToInt16(e.sData.Substring(28, 4), 16) *
                                                 0.00030517578125

                    ' Each label shows its value with two decimals and a V suffix. It then gets
                    ' its colour from mod_Functions_CheckValueSetColor, which receives the value,
                    ' the maximum constant, the minimum constant, the coral colour and the green
                    ' colour in that order. The threshold checks further down pass their bounds in
                    ' the same positions.
                    If chk_EnvironmentLiveView.Checked Then
                        lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos2_75V.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V,
                                                             cdMinModuleAnalogPowerPos2_75V,
                                                             ProjectWideConstants.cColorLightCoral,
                                                             ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V,
                                                             cdMaxModuleAnalogPowerNeg12_0V,
                                                             cdMinModuleAnalogPowerNeg12_0V,
                                                             ProjectWideConstants.cColorLightCoral,
                                                             ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V,
                                                             cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V,
                                                             ProjectWideConstants.cColorLightCoral,
                                                             ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V,
                                                             ProjectWideConstants.cColorLightCoral,
                                                             ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V,
                                                             cdMaxModuleDigitalPowerPos3_3V,
                                                             cdMinModuleDigitalPowerPos3_3V,
                                                             ProjectWideConstants.cColorLightCoral,
                                                             ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V,
                                                             cdMaxModuleDigitalPowerPos2_5V,
                                                             cdMinModuleDigitalPowerPos2_5V,
                                                             ProjectWideConstants.cColorLightCoral,
                                                             ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = _
                            mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, _
                                                             cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, _
                                                             ProjectWideConstants.cColorLightCoral, _
                                                             ProjectWideConstants.cColorLightGreen)
                    End If

                ' Five potentiometer slots, each 8 hex digits wide. Slot i keeps its negative
                ' threshold at characters i×8 to i×8+3 and its positive threshold at i×8+4 to
                ' i×8+7. The scale is 0.000335693359375 per count, so "1000" gives 4096 ×
                ' 0.000335693359375 = 1.375.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")

                    '#### potentions receive settings only from FSP 0 through FSP 4
                    For liPotiCou As Integer = 0 To 4
                        ' Slot 4 has no negative value. Only its positive half at characters 36 to
                        ' 39 is read, so the payload needs at least 40 characters, and that slot's
                        ' dNegAdjustedThresholdValue keeps whatever it held before. The slot
                        ' values are stored on every reply; only the displays below depend on the
                        ' checkboxes.
                        If liPotiCou < 4 Then
                            '#### Bytes 01 and 02 contain the negative value
                            strctComparatorModule(liPotiCou).dNegAdjustedThresholdValue =
                                Convert.ToInt16(e.sData.Substring(liPotiCou * 8, 4), 16) * 0.000335693359375
                        End If

                        '#### Bytes 03 and 04 contain the positive value
                        strctComparatorModule(liPotiCou).dPosAdjustedThresholdValue =
                            Convert.ToInt16(e.sData.Substring(liPotiCou * 8 + 4, 4), 16) * 0.000335693359375
                    Next

                    '#### Showing the Threshold Data in Live View
                    If chk_EnvironmentLiveView.Checked Then
                        ' Fills the nine set-value labels from interlock list rows 0 to 8. An even
                        ' row k goes to positive label k/2+1 and an odd row k goes to negative
                        ' label (k−1)/2+1, so row 5 fills
                        ' lbl_ComparatorModuleNegThresholdSetValue3. Each division gives a whole
                        ' number, so Convert.ToInt32 does no rounding. These labels must be
                        ' written before the measured-label loop reads them back as tolerance
                        ' centres.
                        For liThresholdSetLabelCou As Integer = 0 To 8
                            Select Case liThresholdSetLabelCou
                                Case 0, 2, 4, 6, 8
                                    CType(
                                        tabpg_EnvironmentData.Controls(
                                            "lbl_ComparatorModulePosThresholdSetValue" &
                                            Convert.ToInt32(liThresholdSetLabelCou / 2 + 1).ToString("0")),
                                        Label).Text =
                                        InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(
                                            liThresholdSetLabelCou).ToString("0.00") & "V"
                                Case 1, 3, 5, 7
                                    CType(
                                        tabpg_EnvironmentData.Controls(
                                            "lbl_ComparatorModuleNegThresholdSetValue" &
                                            Convert.ToInt32((liThresholdSetLabelCou - 1) / 2 + 1).ToString("0")),
                                        Label).Text =
                                        InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(
                                            liThresholdSetLabelCou).ToString("0.00") & "V"
                            End Select
                        Next

                        '#### Writing this actual values into the Interlocklist
                        For liCurrentCompThresholdCou As Integer = 0 To ciNumberOfModuleInterlocks - 1
                            '#### assigning the correct interlock based on bits in the result very concretely really to
                            '#### the interlock index to position potentiometer mapping!!!
                            Select Case liCurrentCompThresholdCou
                                ' Maps interlock list rows to slots. An even row k takes the
                                ' positive threshold of slot k/2 and an odd row k takes the
                                ' negative threshold of slot (k−1)/2, so rows 6 and 7 take slot
                                ' 3's positive and negative values. Rows from 9 up to
                                ' ciNumberOfModuleInterlocks − 1 match neither Case and are left
                                ' unchanged.
                                Case 0, 2, 4, 6, 8
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(
                                        liCurrentCompThresholdCou,
                                        strctComparatorModule(Convert.ToInt32(liCurrentCompThresholdCou / 2)).
                                            dPosAdjustedThresholdValue)
                                Case 1, 3, 5, 7
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(
                                        liCurrentCompThresholdCou,
                                        strctComparatorModule(Convert.ToInt32((liCurrentCompThresholdCou - 1) / 2)).
                                            dNegAdjustedThresholdValue)
                            End Select
                        Next

                        ' Refreshes the list once after all comparator rows have been written.
                        InterlocklistControl.RefreshInterlockList()

                        ' Slots 0 to 3 get both a negative and a positive measured label, and slot
                        ' 4 gets only the positive one, matching the five-slot layout decoded
                        ' above. Each label shows the stored slot value, not a value from the
                        ' list.
                        For liMeasuredThresholdLabelCou As Integer = 0 To 4
                            If liMeasuredThresholdLabelCou < 4 Then
                                CType(
                                    tabpg_EnvironmentData.Controls(
                                        "lbl_ComparatorModuleMeasNegThresholdValue" &
                                        (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).Text =
                                    strctComparatorModule(liMeasuredThresholdLabelCou).dNegAdjustedThresholdValue.
                                        ToString("0.00") & "V"
                                ' The colour band comes from CalcToleranceBandOfAccuracy, applied
                                ' to the matching set-value label (parsed back from its text) and
                                ' to the tolerance typed in tbo_FieldToleranceBand. The False
                                ' result sits in the position that the supply checks use for the
                                ' maximum, and the True result in the position they use for the
                                ' minimum.
                                CType(
                                    tabpg_EnvironmentData.Controls(
                                        "lbl_ComparatorModuleMeasNegThresholdValue" &
                                        (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).BackColor =
                                    mod_Functions_CheckValueSetColor(
                                        strctComparatorModule(liMeasuredThresholdLabelCou).dNegAdjustedThresholdValue,
                                        CalcToleranceBandOfAccuracy(
                                            mod_Convert_StringToDouble(
                                                CType(
                                                    tabpg_EnvironmentData.Controls(
                                                        "lbl_ComparatorModuleNegThresholdSetValue" &
                                                        (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).Text),
                                            mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False),
                                        CalcToleranceBandOfAccuracy(
                                            mod_Convert_StringToDouble(
                                                CType(tabpg_EnvironmentData.Controls(
                                                    "lbl_ComparatorModuleNegThresholdSetValue" &
                                                    (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).Text),
                                            mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True),
                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            End If

                            CType(
                                tabpg_EnvironmentData.Controls(
                                    "lbl_ComparatorModuleMeasPosThresholdValue" &
                                    (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).Text =
                                strctComparatorModule(liMeasuredThresholdLabelCou).dPosAdjustedThresholdValue.ToString(
                                    "0.00") & "V"
                            ' The positive label uses the same band construction as the negative
                            ' one, centred on the positive set-value label of the same slot.
                            CType(
                                tabpg_EnvironmentData.Controls(
                                    "lbl_ComparatorModuleMeasPosThresholdValue" &
                                    (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).BackColor =
                                mod_Functions_CheckValueSetColor(
                                    strctComparatorModule(liMeasuredThresholdLabelCou).dPosAdjustedThresholdValue,
                                    CalcToleranceBandOfAccuracy(
                                        mod_Convert_StringToDouble(
                                            CType(
                                                tabpg_EnvironmentData.Controls(
                                                    "lbl_ComparatorModulePosThresholdSetValue" &
                                                    (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).Text),
                                        mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False),
                                    CalcToleranceBandOfAccuracy(
                                        mod_Convert_StringToDouble(
                                            CType(
                                                tabpg_EnvironmentData.Controls(
                                                    "lbl_ComparatorModulePosThresholdSetValue" &
                                                    (liMeasuredThresholdLabelCou + 1).ToString("0")), Label).Text),
                                        mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True),
                                    ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Next
                    End If

                    ' Runs independently of the environment live view. When the interlock list's
                    ' own live view is on, the same row-to-slot mapping is written and the list is
                    ' refreshed. With both boxes ticked, the rows are written and refreshed twice
                    ' per reply.
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        For liInterlockListCou As Integer = 0 To ciNumberOfModuleInterlocks - 1
                            '#### assigning the correct interlock based on bits in the result very concretely really to
                            '#### the interlock index to position potentiometer mapping!!!
                            Select Case liInterlockListCou
                                Case 0, 2, 4, 6, 8
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(
                                        liInterlockListCou,
                                        strctComparatorModule(Convert.ToInt32(liInterlockListCou / 2)).
                                            dPosAdjustedThresholdValue)
                                Case 1, 3, 5, 7
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(
                                        liInterlockListCou,
                                        strctComparatorModule(Convert.ToInt32((liInterlockListCou - 1) / 2)).
                                            dNegAdjustedThresholdValue)
                            End Select
                        Next

                        InterlocklistControl.RefreshInterlockList()
                    End If

                ' Five slots, 8 hex digits each. The filtered value sits at characters i×8 to
                ' i×8+3 and the direct value at i×8+4 to i×8+7; both are signed and scaled by
                ' 0.000335693359375. Nothing is decoded or stored while the environment live view
                ' is unticked, so dFilteredMeasuredValue and dDirectMeasuredValue keep their
                ' earlier values then.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    Dim dFilterMeasValue As Double

                    'you are currently in FSP052_ComparatorValues
                    If chk_EnvironmentLiveView.Checked Then
                        For liMeasuredValuesCou As Integer = 0 To 4
                            dFilterMeasValue = _
                                Convert.ToInt16(e.sData.Substring(liMeasuredValuesCou * 8, 4), 16) *
                                0.000335693359375

                            CType(
                                tabpg_EnvironmentData.Controls(
                                    "lbl_ComparatorModuleFilterMeasValue" & (liMeasuredValuesCou + 1).ToString("0")),
                                Label).Text = dFilterMeasValue.ToString("0.00") & "V"
                            ' The filtered value is stored in the slot structure, so later code
                            ' sees the last value decoded with the live view on.
                            strctComparatorModule(liMeasuredValuesCou).dFilteredMeasuredValue =
                                dFilterMeasValue

                            ' Slots 0 to 3 are coloured against the measured positive and negative
                            ' threshold labels, parsed from their text. Those labels are written
                            ' only by the FSP051 branch with the environment live view on, so
                            ' until such a reply arrives the bounds come from whatever text the
                            ' labels hold.
                            If liMeasuredValuesCou < 4 Then
                                CType(
                                    tabpg_EnvironmentData.Controls(
                                        "lbl_ComparatorModuleFilterMeasValue" & (liMeasuredValuesCou + 1).ToString("0")),
                                    Label).BackColor = _
                                        mod_Functions_CheckValueSetColor(dFilterMeasValue, _
                                                                         mod_Convert_StringToDouble( _
                                                                             CType(
                                                                                 tabpg_EnvironmentData.Controls(
                                                                                     "lbl_ComparatorModuleMeasPosThresholdValue" &
                                                                                     (liMeasuredValuesCou + 1).ToString(
                                                                                         "0")), Label).Text), _
                                                                         mod_Convert_StringToDouble( _
                                                                             CType(
                                                                                 tabpg_EnvironmentData.Controls(
                                                                                     "lbl_ComparatorModuleMeasNegThresholdValue" &
                                                                                     (liMeasuredValuesCou + 1).ToString(
                                                                                         "0")), Label).Text), _
                                                                         ProjectWideConstants.cColorLightCoral, _
                                                                         ProjectWideConstants.cColorLightGreen)
                            Else
                                ' Slot 4 has no negative threshold label, so it uses −11 as its
                                ' lower bound and keeps the measured positive label as its upper
                                ' bound.
                                CType(
                                    tabpg_EnvironmentData.Controls(
                                        "lbl_ComparatorModuleFilterMeasValue" & (liMeasuredValuesCou + 1).ToString("0")),
                                    Label).BackColor = _
                                        mod_Functions_CheckValueSetColor(dFilterMeasValue, _
                                                                         mod_Convert_StringToDouble( _
                                                                             CType(
                                                                                 tabpg_EnvironmentData.Controls(
                                                                                     "lbl_ComparatorModuleMeasPosThresholdValue" &
                                                                                     (liMeasuredValuesCou + 1).ToString(
                                                                                         "0")), Label).Text), -11, _
                                                                         ProjectWideConstants.cColorLightCoral, _
                                                                         ProjectWideConstants.cColorLightGreen)
                            End If

                            '#### Calculating the readings of the Direct-Measurement values and assigning them into the array containing direct value readings
                            dDirectMeasValue = Convert.ToInt16(e.sData.Substring((liMeasuredValuesCou * 8 + 4), 4), 16) *
                                               0.000335693359375
                            CType(
                                tabpg_EnvironmentData.Controls(
                                    "lbl_ComparatorModuleDirectMeasValue" & (liMeasuredValuesCou + 1).ToString("0")),
                                Label).Text = dDirectMeasValue.ToString("0.00") & "V"
                            ' The direct value is stored alongside the filtered one in the same
                            ' slot structure.
                            strctComparatorModule(liMeasuredValuesCou).dDirectMeasuredValue = dDirectMeasValue

                            ' Uses the same colouring rule as the filtered value: the filtered and
                            ' the direct reading of a slot are judged against the same pair of
                            ' measured threshold labels, with −11 again standing in for slot 4's
                            ' lower bound.
                            If liMeasuredValuesCou < 4 Then
                                CType(
                                    tabpg_EnvironmentData.Controls(
                                        "lbl_ComparatorModuleDirectMeasValue" & (liMeasuredValuesCou + 1).ToString("0")),
                                    Label).BackColor = _
                                        mod_Functions_CheckValueSetColor(dDirectMeasValue, _
                                                                         mod_Convert_StringToDouble( _
                                                                             CType(
                                                                                 tabpg_EnvironmentData.Controls(
                                                                                     "lbl_ComparatorModuleMeasPosThresholdValue" &
                                                                                     (liMeasuredValuesCou + 1).ToString(
                                                                                         "0")), Label).Text), _
                                                                         mod_Convert_StringToDouble( _
                                                                             CType(
                                                                                 tabpg_EnvironmentData.Controls(
                                                                                     "lbl_ComparatorModuleMeasNegThresholdValue" &
                                                                                     (liMeasuredValuesCou + 1).ToString(
                                                                                         "0")), Label).Text), _
                                                                         ProjectWideConstants.cColorLightCoral, _
                                                                         ProjectWideConstants.cColorLightGreen)
                            Else
                                CType(
                                    tabpg_EnvironmentData.Controls(
                                        "lbl_ComparatorModuleDirectMeasValue" & (liMeasuredValuesCou + 1).ToString("0")),
                                    Label).BackColor = _
                                        mod_Functions_CheckValueSetColor(dDirectMeasValue, _
                                                                         mod_Convert_StringToDouble( _
                                                                             CType(
                                                                                 tabpg_EnvironmentData.Controls(
                                                                                     "lbl_ComparatorModuleMeasPosThresholdValue" &
                                                                                     (liMeasuredValuesCou + 1).ToString(
                                                                                         "0")), Label).Text), -11, _
                                                                         ProjectWideConstants.cColorLightCoral, _
                                                                         ProjectWideConstants.cColorLightGreen)
                            End If

                        Next
                    End If

                ' Six 24-bit fields of 6 hex digits each, at characters 0, 6, 12, 18, 24 and 30.
                ' Appending "00" before parsing moves the 24 bits into the top of a 32-bit value,
                ' so the field's top bit becomes the Int32 sign bit: "400000" becomes &H40000000 =
                ' 1073741824, and "800000" becomes −2147483648.
                Case mod_Convert_FSPStringIntoInteger("FSP069_Controller_3_Values")
                    picc_PIController3.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    picc_PIController3.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    picc_PIController3.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    dmc_DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                    muxc_ActualValueC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                    muxc_SetValueC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                    ' The six properties are assigned on every reply, but chk_ExpandControl_DoWork
                    ' is called only while the controller live view is ticked, and only after all
                    ' six properties hold this reply's values.
                    If (chk_ControllerLiveView.Checked) Then
                        picc_PIController3.chk_ExpandControl_DoWork()
                        dmc_DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
                        muxc_ActualValueC3.chk_ExpandControl_DoWork()
                        muxc_SetValueC3.chk_ExpandControl_DoWork()
                    End If
                ' Nine 24-bit fields at characters 0, 6, … 48, so the payload needs at least 54
                ' characters. The order differs from FSP069: the adder and its two summands come
                ' first, and the PI outputs start at character 18.
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                    mmc_Adder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))

                    muxc_Adder1Summand2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))

                    muxc_Adder1Summand1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))

                    picc_PIController1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))

                    picc_PIController1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))

                    picc_PIController1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))

                    dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView = _
                        mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))

                    muxc_ActualValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))

                    muxc_SetValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))
                    ' As in FSP069, the stored values are always updated and only the seven DoWork
                    ' calls depend on the controller live view.
                    If (chk_ControllerLiveView.Checked) Then
                        mmc_Adder1.chk_ExpandControl_DoWork()
                        muxc_Adder1Summand2.chk_ExpandControl_DoWork()
                        muxc_Adder1Summand1.chk_ExpandControl_DoWork()
                        picc_PIController1.chk_ExpandControl_DoWork()
                        dmc_DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                        muxc_ActualValueC1.chk_ExpandControl_DoWork()
                        muxc_SetValueC1.chk_ExpandControl_DoWork()
                    End If
                ' Four 24-bit fields at characters 0, 6, 12 and 18, decoded with the same "00"
                ' padding. Unlike the controller branches, nothing is stored while the controller
                ' live view is unticked, so these controls keep their last values until the box is
                ' ticked and another reply arrives.
                Case mod_Convert_FSPStringIntoInteger("FSP088_UdCorrection_90_Values")
                    If (chk_ControllerLiveView.Checked) Then
                        muxc_PWMSetValue_90.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                            Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                        muxc_PWMSetValue_90.chk_ExpandControl_DoWork()

                        udcc_UdCorrectionControl90.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                            Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                        udcc_UdCorrectionControl90.chk_ExpandControl_DoWork()

                        muxc_UdCorrection_90_CtrlValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                        muxc_UdCorrection_90_CtrlValue.chk_ExpandControl_DoWork()

                        muxc_UdCorrection_90_ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                            Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                        muxc_UdCorrection_90_ActualValue.chk_ExpandControl_DoWork()

                    End If
                ' Uses the same nine-field layout as FSP079 and feeds the second controller's
                ' adder, summands, PI outputs, difference multiplier and actual and set values.
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                    mmc_Adder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))

                    muxc_Adder2Summand2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))

                    muxc_Adder2Summand1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))

                    picc_PIController2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))

                    picc_PIController2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))

                    picc_PIController2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))

                    dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView = _
                        mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))

                    muxc_ActualValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))

                    muxc_SetValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))
                    If (chk_ControllerLiveView.Checked) Then
                        mmc_Adder2.chk_ExpandControl_DoWork()
                        muxc_Adder2Summand2.chk_ExpandControl_DoWork()
                        muxc_Adder2Summand1.chk_ExpandControl_DoWork()
                        picc_PIController2.chk_ExpandControl_DoWork()
                        dmc_DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                        muxc_ActualValueC2.chk_ExpandControl_DoWork()
                        muxc_SetValueC2.chk_ExpandControl_DoWork()
                    End If
                ' Runs only while bit 6 (value 64) of iStatusFlags_ReadingMDS is set. The payload
                ' holds four 12-digit blocks in reverse channel order.
                Case mod_Convert_FSPStringIntoInteger("FSP096_ExtSPI_ID")
                    If (mod_Variables.ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then
                        Dim liTabPageIndex As Integer
                        Dim sAnswerOnQuery As String

                        For iSPIHubchannel As Integer = 1 To 4
                            liTabPageIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey(
                                "tabpg_SPIHubCH" & iSPIHubchannel.ToString)
                            ' Channel c reads characters (4−c)×12 onward, so channel 1 uses
                            ' characters 36 to 47 and channel 4 uses characters 0 to 11. Within a
                            ' block, the first two digits are the module ID and the next two are
                            ' the version; the remaining eight are not read.
                            sAnswerOnQuery = e.sData.Substring((4 - iSPIHubchannel) * 12, 12)

                            Dim liSPIModuleID As Integer = Convert.ToInt32(sAnswerOnQuery.Substring(0, 2), 16)
                            Dim liSPIModuleVers As Integer = Convert.ToInt32(sAnswerOnQuery.Substring(2, 2), 16)

                            '#### first set the SPI Channel hub dropdown for the Module at position at SPIHubChannel minus 1
                            If bArraySPIModuleAvailable(iSPIHubchannel - 1) Then
                                ' Only channels that the FSP106 branch marked available are
                                ' touched. The module dropdown index is the ID plus one, so ID 0
                                ' selects the second entry, while the version dropdown index is
                                ' the version number itself. An index beyond a dropdown's item
                                ' count makes SelectedIndex throw ArgumentOutOfRangeException.
                                CType(tabctl_FunctionalityCollection.TabPages.Item(liTabPageIndex).Controls(
                                    "cbo_SelectConnectedModule_SPI_CH" & iSPIHubchannel.ToString("0")), ComboBox).
                                    SelectedIndex = liSPIModuleID + 1
                                ' Both dropdowns get the unchanged background colour after being
                                ' set from the hardware reply.
                                CType(tabctl_FunctionalityCollection.TabPages.Item(liTabPageIndex).Controls(
                                    "cbo_SelectConnectedModule_SPI_CH" & iSPIHubchannel.ToString("0")), ComboBox).
                                    BackColor = ProjectWideConstants.cColorBackUnchanged

                                '#### secondly set the SPI Channel hub version dropdown for the Module at position at SPIHubChannel minus 1
                                CType(tabctl_FunctionalityCollection.TabPages.Item(liTabPageIndex).Controls(
                                    "cbo_ModuleVersion_SPI_CH" & iSPIHubchannel.ToString("0")), ComboBox).SelectedIndex =
                                    liSPIModuleVers
                                CType(tabctl_FunctionalityCollection.TabPages.Item(liTabPageIndex).Controls(
                                    "cbo_ModuleVersion_SPI_CH" & iSPIHubchannel.ToString("0")), ComboBox).BackColor =
                                    ProjectWideConstants.cColorBackUnchanged
                            End If
                        Next
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP099_UdCorrection_0_Values")
                    If (chk_ControllerLiveView.Checked) Then
                        muxc_PWMSetValue_0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                            Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                        muxc_PWMSetValue_0.chk_ExpandControl_DoWork()

                        udcc_UdCorrectionControl0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                            Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                        udcc_UdCorrectionControl0.chk_ExpandControl_DoWork()

                        muxc_UdCorrection_0_CtrlValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                        Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                        muxc_UdCorrection_0_CtrlValue.chk_ExpandControl_DoWork()

                        muxc_UdCorrection_0_ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale( _
                            Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                        muxc_UdCorrection_0_ActualValue.chk_ExpandControl_DoWork()
                    End If
                ' The first loop decodes this module's own two water flow channels. The second
                ' loop decodes the channels reported through the SPI hub tab pages. The interlock
                ' block at the end publishes all six values.
                Case mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us")
                    '#### NOTICE: Why are we receiving here the data this way?
                    '#### The problem here was, that the contained data consists of 2 water flow channel data arrays 
                    '#### which are "required" to belong together.
                    '#### Since it is most possible that the user sends here a FSP 100 WR for one channel, the "missing" FSP's data 
                    '#### is reset to the missing channel number which is equivalent to 0!
                    '#### This FSP is irrelevant for the actual Power Supply Operations - so no update procedure has to be done here!

                    For liWaterFlowCouCurrCh As Integer = 0 To 1
                        Dim sTMPCalWaterFlowMeasData As String
                        Dim lITMPCalWaterFlowMeasData As Long

                        ' Channel 0 reads characters 20 to 23 and channel 1 reads characters 16 to
                        ' 19, following (1−ch)×4+16.
                        sTMPCalWaterFlowMeasData =
                            e.sData.Substring(((1 - liWaterFlowCouCurrCh) * 4) + 16, 4)

                        ' Parsed as Int64, so the 4-digit value is never negative and ranges from
                        ' 0 to 65535, unlike the Int16 readings in the other branches.
                        lITMPCalWaterFlowMeasData = Convert.ToInt64(sTMPCalWaterFlowMeasData, 16)
                        ' Turned into a flow value by WaterMeasurementControl01 or 02 on the water
                        ' flow tab. The result lands in dWaterFlowMeasurement_ActValue(0) or (1)
                        ' whether or not the water flow live view is ticked.
                        dWaterFlowMeasurement_ActValue(liWaterFlowCouCurrCh) =
                            DirectCast(tabpg_WaterFlowConfiguration.Controls(
                                "WaterMeasurementControl" & (liWaterFlowCouCurrCh + 1).ToString("00")),
                                       WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(
                                lITMPCalWaterFlowMeasData)

                        ' Only the displayed value and the control's redraw depend on the water
                        ' flow live view.
                        If chk_WaterFlowLiveView.Checked Then
                            DirectCast(tabpg_WaterFlowConfiguration.Controls(
                                "WaterMeasurementControl" & (liWaterFlowCouCurrCh + 1).ToString("00")),
                                       WaterMeasurementControl_7_0).pdValueToBeShownInLiveView =
                                dWaterFlowMeasurement_ActValue(liWaterFlowCouCurrCh)

                            DirectCast(tabpg_WaterFlowConfiguration.Controls(
                                "WaterMeasurementControl" & (liWaterFlowCouCurrCh + 1).ToString("00")),
                                       WaterMeasurementControl_7_0).chk_ExpandControl_DoWork()
                        End If
                    Next

                    '#### The list of controls contained in SPI HUB usercontrols are containing the WaterFlowUserControls 
                    '#### which contain only 2 WaterFlow Controls.
                    '#### There are two WaterFlowControl UserControls contained per SPI HUB.
                    '#### The appropriate usercontrols are reachable using the according counters!

                    For liSPIHubChannel As Integer = 1 To 2

                        '#### usually the FSP 100 telegram carries the data for the currently connected and initialized WaterFlowModule 07_00.
                        '#### since the WaterFlow Module could be shifted to a different position in the reply on FSP 100
                        '#### WR <whatever position> 
                        '#### RD request always replies now with all installed SPI Hubs and the current (as an FSP 52 Water Flow Module type) connected Water Flow Modules.
                        '#### in order to keep the Water Flow Module - arranged according to the necessary byte order - in the FSP 100 dataset
                        '#### as they are set in the controls of the chosen tabpage.
                        Dim liTabPageIndex As Integer = _
                            tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" &
                                                                               liSPIHubChannel.ToString)
                        ' Every uc_SPI_IO_Extension_Module_00_00 on the hub channel's tab page is
                        ' decoded. If a page held more than one, each would write the same array
                        ' slots, and the last one found would keep them.
                        For Each SPIHubControls As Control In tabctl_FunctionalityCollection.TabPages(liTabPageIndex).Controls.OfType(
                            Of uc_SPI_IO_Extension_Module_00_00)()
                            If TypeOf SPIHubControls Is uc_SPI_IO_Extension_Module_00_00 Then

                                For liWaterFlowUCounterCurrSPI As Integer = 0 To 1

                                    Dim iStationDataCounter As Integer

                                    Dim sTMPCalWaterFlowMeasData As String
                                    Dim lITMPCalWaterFlowMeasData As Long
                                    '#### for first element of waterflow array: 1 * 2 + 0 --> index 2 (3)
                                    '#### for second element of waterflow array: 1 * 2 + 1 --> 3
                                    iStationDataCounter =
                                        (12 - ((liSPIHubChannel * 4) * (liSPIHubChannel - 1) +
                                               (liWaterFlowUCounterCurrSPI * 4)))

                                    ' iStationDataCounter = 12 − (hub×4×(hub−1) + w×4) places the
                                    ' four values at these character offsets: hub 1, w 0 → 12; hub
                                    ' 1, w 1 → 8; hub 2, w 0 → 4; hub 2, w 1 → 0. The array index
                                    ' hub×2+w gives slots 2 and 3 for hub 1 and slots 4 and 5 for
                                    ' hub 2, after slots 0 and 1 from the first loop.
                                    sTMPCalWaterFlowMeasData =
                                        e.sData.Substring(iStationDataCounter, 4)

                                    ' Uses the same unsigned Int64 parse as the first loop. The
                                    ' conversion to a flow value comes from the
                                    ' WaterMeasurementControl inside the hub control, not from the
                                    ' one on the water flow tab.
                                    lITMPCalWaterFlowMeasData = Convert.ToInt64(sTMPCalWaterFlowMeasData, 16)

                                    '#### position 2 and 3 are for second water flow module whereas 0 and 1 are for first water flow module!
                                    dWaterFlowMeasurement_ActValue((liSPIHubChannel *
                                                                    2) + liWaterFlowUCounterCurrSPI) =
                                        DirectCast(SPIHubControls.Controls(
                                            "WaterMeasurementControl" & (liWaterFlowUCounterCurrSPI + 1).ToString("00")),
                                                   WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(
                                            lITMPCalWaterFlowMeasData)
                                Next
                            End If
                        Next
                    Next

                    '#### Writing this actual values into the Interlocklist
                    If (InterlocklistControl.pbchk_LiveView_Checked) Then
                        ' Six interlock rows take the six flow values in order: rows 28, 29, 36,
                        ' 37, 38 and 39 receive array slots 0 to 5, so row 36 shows slot 2, the
                        ' first value of hub 1. The counter advances only inside the matching
                        ' Case, which keeps the slot order aligned with the row order.
                        Dim iCounterForWaterFlowArray As Integer = 0
                        For liInterlockListCou As Integer = 0 To ciNumberOfModuleInterlocks - 1
                            Select Case liInterlockListCou
                                Case 28, 29, 36, 37, 38, 39
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(
                                        liInterlockListCou,
                                        dWaterFlowMeasurement_ActValue(iCounterForWaterFlowArray))
                                    iCounterForWaterFlowArray += 1
                            End Select
                        Next

                        ' Refreshes the list only when the interlock list live view is on.
                        ' Otherwise the flow values stay in the array and are not written to the
                        ' list.
                        InterlocklistControl.RefreshInterlockList()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP101_WaterFlow_ValidTimeConfig")
                    ' Starts as the raw reply and is edited in place for each pending module.
                    ' Because the edits accumulate across the loop, a second module handled in the
                    ' same reply works on the already edited string. For example, digit 2 handled
                    ' first and digit 1 after it leaves characters 0 to 15 all zero.
                    Dim strTMPCal_dataToSend As String = e.sData
                    '#### Al this telegram is for the SPI Hub, the picture is this: The WaterFlowModules are allowed
                    '#### to be connected to any Channel of the SPI Hub. However, plugging this module - only first in the 
                    '#### hub's channels - will cause the FSP 101 query to deliver erroneous data - namely data only for the first module of the
                    '#### two WaterFlow Modules but the entire message shifted left by two bytes and a FSP 101 looking like
                    '#### "FFFFFF0801f40000"
                    For Each WaterFlowUControl As UserControl In uc_SPI_IO_Hub_AdministrationListAboutConnectedModules
                        ' Each uc_SPI_ADC_Module_03_00 in the hub's module list whose
                        ' bFSP101InitializationDone is still False gets a WR telegram built from
                        ' this reply and is then marked done, so later FSP101 replies skip it.
                        If TypeOf WaterFlowUControl Is uc_SPI_ADC_Module_03_00 Then

                            Dim WaterFlowUControlInteraction As New uc_SPI_ADC_Module_03_00
                            WaterFlowUControlInteraction = DirectCast(WaterFlowUControl, uc_SPI_ADC_Module_03_00)

                            If Not WaterFlowUControlInteraction.bFSP101InitializationDone Then
                                ' Takes the last character of the control's Name as its channel
                                ' digit; Convert.ToInt32 throws FormatException when that
                                ' character is not a digit.
                                Dim iControlNameDigit As Integer =
                                        Convert.ToInt32(mod_Functions_StringRight(WaterFlowUControlInteraction.Name, 1))

                                ' The digit picks which 8-digit block is zeroed. Digit 2 places
                                ' eight zeros in front of characters 8 to 23. Digit 1 keeps
                                ' characters 0 to 7 and 16 to 23 with zeros in between. Either
                                ' case needs a payload of at least 24 characters.
                                Select Case iControlNameDigit
                                    Case 2
                                        strTMPCal_dataToSend = "00000000" &
                                                               strTMPCal_dataToSend.Substring(8, 16)
                                    Case 1
                                        strTMPCal_dataToSend =
                                            strTMPCal_dataToSend.Substring(0, 8) & "00000000" &
                                            strTMPCal_dataToSend.Substring(16, 8)
                                End Select

                                ' A digit other than 1 or 2 sends nothing and leaves the flag
                                ' False, so that control is examined again on every later FSP101
                                ' reply.
                                If iControlNameDigit > 0 And iControlNameDigit < 3 Then
                                    '#### WaterFlowModule created in first channel with specified input channel data definition, capacitor Value and Measurement Unit
                                    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr,
                                                                      strctModulePosition.iModuleNr,
                                                                      "FSP101_WaterFlow_Thresholds",
                                                                      strTMPCal_dataToSend)
                                    ' Set only after the write is queued, so each control with
                                    ' digit 1 or 2 sends at most one FSP101 write until something
                                    ' clears the flag.
                                    WaterFlowUControlInteraction.bFSP101InitializationDone = True
                                End If
                            End If
                        End If
                    Next

                ' Runs only while bit 6 of iStatusFlags_ReadingMDS is set. Bit 16 of the payload
                ' decides between two layouts. A clear bit means a hub is present and bits 8 to 11
                ' describe channels 1 to 4. A set bit means no hub, and all four channel labels
                ' show the no-hub text.
                Case mod_Convert_FSPStringIntoInteger("FSP106_ExtSPI_Status")
                    Dim iTabPageIndex As Integer
                    Dim ltmpMDSCheck As ULong
                    Dim bNewModulesDetected As Boolean = False

                    If (mod_Variables.ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then
                        ltmpMDSCheck = Convert.ToUInt64(e.sData, 16)
                        If Not mod_Functions_CheckIfSpecificBitIsSet(ltmpMDSCheck, 16) Then
                            '#### Check if modules are connected to the channel of a current SPI Hub
                            For iSPIHubchannel As Integer = 1 To 4
                                iTabPageIndex = _
                                    tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & _
                                                                                       iSPIHubchannel.ToString)

                                ' Channel c is tested at bit c+7, so channel 1 is bit 8 and
                                ' channel 4 is bit 11. A set bit marks the channel as unconnected
                                ' and unavailable; a clear bit marks it available with a yellow
                                ' label. This loop is the only place that writes
                                ' bArraySPIModuleAvailable, which the FSP096 branch reads.
                                If mod_Functions_CheckIfSpecificBitIsSet(ltmpMDSCheck, iSPIHubchannel + 7) Then
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), Label).Text = "No connection status available"
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    bArraySPIModuleAvailable(iSPIHubchannel - 1) = False
                                Else
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), Label).Text = "An unidentifiable module is connected to this SPI hub channel"
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
                                    bArraySPIModuleAvailable(iSPIHubchannel - 1) = True
                                    bNewModulesDetected = True
                                End If
                            Next

                            '#### Retrieve the Hub channel's characteristic
                            If bNewModulesDetected Then
                                ' bNewModulesDetected is set whenever any channel reports a
                                ' module, not only when a channel has changed. Every such reply
                                ' therefore triggers a fresh FSP096 read, unless a file is
                                ' currently being loaded.
                                If Not ProjectWideVariables.bCurrentlyLoadingFile Then
                                    ' The read request has an empty payload. Its reply comes back
                                    ' through this handler, where the FSP096 branch fills the
                                    ' dropdowns of the available channels.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr,
                                                                      strctModulePosition.iModuleNr,
                                                                      "FSP096_ExtSPI_ID", "")
                                End If
                            End If
                        Else
                            ' In the no-hub case, bArraySPIModuleAvailable keeps the values from
                            ' the last reply that had a hub, and no FSP096 read is requested.
                            For iSPIHubchannel As Integer = 1 To 4
                                iTabPageIndex =
                                    tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & _
                                                                                       iSPIHubchannel.ToString)

                                CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                "0")), Label).Text = "No SPI Hub available"
                                CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                "0")), Label).BackColor = Color.FromArgb(211, 225, 250)
                            Next
                        End If
                    End If

                ' Four signed readings of 4 hex digits at characters 0, 4, 8 and 12, scaled like
                ' the comparator values: "1000" → 1.375 → "1.38V". Nothing is updated while the
                ' environment live view is unticked.
                Case mod_Convert_FSPStringIntoInteger("FSP123_ICM_OnBoard_ADC_ScaledValues")
                    If chk_EnvironmentLiveView.Checked Then

                        Dim iTabPageIndex As Integer = _
                            tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")

                        For CurrentADCMeasurementValueCounter As Integer = 0 To 3
                            Dim dADCMeasurementValue As Double = Convert.ToInt16(e.sData.Substring(CurrentADCMeasurementValueCounter * 4, 4), 16) * 0.000335693359375

                            Dim dADCMeasurementValueString As String = dADCMeasurementValue.ToString("0.00") & "V"

                            ' The label order is reversed: reading 0 goes to the label ending in
                            ' 4, and reading 3 to the label ending in 1.
                            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls(
                                "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & (4 - CurrentADCMeasurementValueCounter).ToString("0")), Label).Text = dADCMeasurementValueString
                        Next
                    End If

                ' The offset text boxes are filled on every reply, regardless of any live-view
                ' setting.
                Case mod_Convert_FSPStringIntoInteger("FSP124_OnBoard_ADCUserOffset")
                    Dim iTabPageIndex As Integer = _
                        tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")

                    '#### Show the user offset values
                    For CurrentADCOffsetValueCounter As Integer = 1 To 4
                        ' Channel n reads characters 12 − (n−1)×4 onward, so channel 1 takes
                        ' characters 12 to 15 and channel 4 takes characters 0 to 3. The value is
                        ' signed 16-bit: "FFFF" gives −1, then −0.000335… and finally "-0.0003".
                        Dim lADCMeasurementValue As Long = Convert.ToInt16(e.sData.Substring(12 - ((CurrentADCOffsetValueCounter - 1) * 4), 4), 16)

                        Dim dADCMeasurementValue As Double = lADCMeasurementValue

                        Dim dADCMeasurementValueVoltage As Double = dADCMeasurementValue * 0.000335693359375

                        ' Four decimals are kept here, against two in the labels, so small offsets
                        ' of a few counts remain visible in the box.
                        Dim dADCMeasurementValueScaled As String = dADCMeasurementValueVoltage.ToString("0.0000")

                        CType(tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls(
                            "tbo_OnBoardADC_UserOffsetCH" & CurrentADCOffsetValueCounter.ToString("0")), TextBox).Text = dADCMeasurementValueScaled
                    Next

                Case mod_Convert_FSPStringIntoInteger("FSP125_OnBoard_ADCUserGain")
                    Dim iTabPageIndex As Integer = _
                        tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")

                    '#### Show the user Gain values
                    For CurrentADCGainValueCounter As Integer = 1 To 4
                        ' Uses the same reversed block order as the offsets, but Convert.ToInt64
                        ' keeps the 4-digit value unsigned, from 0 to 65535.
                        Dim lADCMeasurementValue As Long = Convert.ToInt64(e.sData.Substring(12 - ((CurrentADCGainValueCounter - 1) * 4), 4), 16)

                        Dim dADCMeasurementValue As Double = lADCMeasurementValue

                        ' The gain is the raw value divided by &H4000 (16384) rather than scaled
                        ' to volts: "4000" → 1.0000, "6000" → 1.5000, "FFFF" → 3.9999.
                        Dim dADCMeasurementValueVoltage As Double = dADCMeasurementValue / Convert.ToDouble(&H4000)

                        Dim dADCMeasurementValueScaled As String = dADCMeasurementValueVoltage.ToString("0.0000")

                        CType(tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls(
                            "tbo_OnBoardADC_UserGainCH" & CurrentADCGainValueCounter.ToString("0")), TextBox).Text = dADCMeasurementValueScaled
                    Next

            End Select
        End If

        ' Runs after every event, including those for other modules and FSPs that have no Case,
        ' once any decoding above has updated the form's fields.
        DataLogger_Fill()
    End Sub

#End Region
End Class
End Namespace
