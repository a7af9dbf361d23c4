' Decodes the hexadecimal reply strings of FSP read requests sent to one module and spreads the
' results over the form's status labels, the interlock list control and the live-view controls of
' the signal-flow diagram. Every reply enters through one event handler, which drops replies for
' any other USI or module position and then picks a branch by the reply's FSP number. Each branch
' cuts e.sData into fixed-width hex fields, converts and scales them, and stores some results in
' form-level fields or comparator structures. Most branches show results only while the matching
' live-view check box is ticked. Some branches read back labels written by other branches, so the
' order in which replies arrive affects the colours shown, and the data logger is filled after
' every event.
Imports System.IO.File
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports ACU_Controls
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_1
    Inherits Form
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Runs once per received reply event. Each branch needs e.sData to be at least as long as its
    ''' furthest Substring reaches. A shorter string makes Substring throw
    ''' ArgumentOutOfRangeException, and a non-hex character makes the Convert calls throw
    ''' FormatException. Neither is caught here, so the exception leaves the handler before
    ''' DataLogger_Fill runs.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)

        ' Both the USI number and the module number must equal this form's module position.
        ' Replies for any other module skip all decoding but still reach DataLogger_Fill at the
        ' end.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            ' Each Case converts an FSP name to its number when it is tested, and VB tests Case
            ' expressions top to bottom. A reply is therefore handled by the first name whose
            ' number matches, and the names after it are not converted.
            Select Case e.iFSP

                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")

                    ' The module status is decoded only for display; with the environment live
                    ' view off, nothing from this reply is kept.
                    If chk_EnvironmentLiveView.Checked = True Then

                        Dim uliValue As UInt64

                        ' The whole reply string is parsed as one unsigned hex number, and all
                        ' flag bits and the status code below are taken from this single value.
                        uliValue = Convert.ToUInt64(e.sData, 16)

                        'Evaluate Bit 23: Main contact state
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 23) = True Then
                            ' Each flag drives one label. A set bit gives green with the first
                            ' wording and a clear bit gives coral with the opposite wording, so
                            ' every one of these labels is rewritten on every status reply.
                            lbl_MainContactorClosed.BackColor = cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            lbl_MainContactorClosed.BackColor = cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If

                        'Evaluate Bit 22: External Controller lock state
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 22) = True Then
                            lbl_ExtControllerLock.BackColor = cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                        Else
                            lbl_ExtControllerLock.BackColor = cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                        End If

                        'Evaluate Bit 21: Pulse shut down (Pulse Shutdown Circuit - PSS)
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 21) = True Then
                            lbl_PSSActive.BackColor = cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            lbl_PSSActive.BackColor = cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If

                        'Evaluate Bit 20: Controller Enable/Disabled
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 20) = True Then
                            lbl_ControllerEnable.BackColor = cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            lbl_ControllerEnable.BackColor = cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If

                        'Evaluate Bit 08: USI In High Speed M-BUS Line Connection
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 8) = True Then
                            lbl_USIInHighspeed.BackColor = cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If

                        'Evaluate Bit 05: Tripline OK
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 5) = True Then
                            lbl_NoInterlock.BackColor = cColorLightGreen
                            lbl_NoInterlock.Text = "Tripline OK"
                        Else
                            lbl_NoInterlock.BackColor = cColorLightCoral
                            lbl_NoInterlock.Text = "Tripline tripped"
                        End If

                        'Evaluate Bit 02: Module ready
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 2) = True Then
                            lbl_ModuleReady.BackColor = cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If

                        'Evaluate Bit 01: Checksum OK
                        If mod_Functions_CheckIfSpecificBitIsSet(uliValue, 1) = True Then
                            lbl_CheckSumm.BackColor = cColorLightGreen
                            lbl_CheckSumm.Text = "Checksum OK"
                        Else
                            lbl_CheckSumm.BackColor = cColorLightCoral
                            lbl_CheckSumm.Text = "Checksum failed"
                        End If

                        'Evaluate Bit 15..00: Module Status
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(uliValue, 16)
                            Case 0 'modState_NoStatusReadable                      = $00,
                                lbl_PowerSupplyStatus.Text = "No Status Readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 1 'modState_WaitingForParameters                  = $01, 
                                lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 2 'modState_UnitSwitchedOff                       = $02, 
                                lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 3 'modState_ChargingCapacitorBank                 = $03, 
                                lbl_PowerSupplyStatus.Text = "Charging Capacitor Bank"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 4 'modState_SwitchingUnitOn                       = $04,
                                lbl_PowerSupplyStatus.Text = "Switching Unit On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 5 'modState_UnitIsOn                              = $05, 
                                lbl_PowerSupplyStatus.Text = "Unit is On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 6 'modState_ControllerLocked                      = $06, 
                                lbl_PowerSupplyStatus.Text = "Controller Locked"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 7 'modState_ControllerEnabled                     = $07,
                                lbl_PowerSupplyStatus.Text = "Controller Enabled"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 8 'modState_SwitchingUnitOff                      = $08, 
                                lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 9 'modState_ControllerDisabledBySoftware          = $09,
                                lbl_PowerSupplyStatus.Text = "Contr. disab. by Software"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 10 'modState_ControllerDisabledExternally          = $0A, 
                                lbl_PowerSupplyStatus.Text = "Controller disab. Externally"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 11 'modState_ResettingInterlocks                   = $0B,
                                lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 14 'modState_PowerOnReset                          = $0E,
                                lbl_PowerSupplyStatus.Text = "Power On Reset"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 15 'modState_UndefinedStatusInfo                    = $0F
                                lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            ' Catches codes 12 and 13 and any result outside 0 to 15, showing the
                            ' same wording as code 0 with a lower-case "readable".
                            Case Else 'modState_NoStatusReadable                      = $00,
                                lbl_PowerSupplyStatus.Text = "No Status readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                        End Select

                    End If

                ' Unlike the status branch, interlock states are written into the list whether or
                ' not any live view is on.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")

                    Dim ulPending As UInt64
                    Dim ulMemorized As UInt64
                    Dim i As Int32

                    ' The reply holds two 40-bit fields of 10 hex characters each: pending in
                    ' characters 0 to 9 and memorized in 10 to 19, so at least 20 characters are
                    ' needed. Bit i of each field belongs to interlock i.
                    ulPending = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    ulMemorized = Convert.ToUInt64(e.sData.Substring(10, 10), 16)

                    For i = 0 To 39
                        ' The writer takes the memorized flag before the pending flag, which is
                        ' the reverse of their order in the reply. Swapping the two arguments
                        ' would swap the states shown.
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i, _
                          Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulMemorized, i)), _
                          Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulPending, i)))
                    Next
                    ' The list is refreshed once, after all 40 entries are written, rather than
                    ' per entry.
                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")

                    Dim ulEnable As UInt64
                    Dim i As Int32

                    ' All of e.sData is read as one number, and only bits 0 to 39 are passed on,
                    ' one per interlock, as the actual state armed by the hardware jumper.
                    ulEnable = Convert.ToUInt64(e.sData, 16)

                    For i = 0 To 39
                        InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(i, mod_Functions_CheckIfSpecificBitIsSet(ulEnable, i))
                    Next
                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")

                    Dim sSN1 As String
                    Dim sSN2 As String
                    Dim sSN3 As String
                    Dim sSN4 As String

                    Dim sSN5 As String
                    Dim sSN6 As String
                    Dim sSN7 As String

                    ' The reply is seven 12-character slots, and each serial number is the last 8
                    ' characters of its slot. That puts them at offsets 4, 16, 28, 40, 52, 64 and
                    ' 76, so the reply needs at least 84 characters. The first 4 characters of
                    ' each slot are skipped.
                    sSN1 = e.sData.Substring(0 * 12 + 4, 8)
                    sSN2 = e.sData.Substring(1 * 12 + 4, 8)
                    sSN3 = e.sData.Substring(2 * 12 + 4, 8)
                    sSN4 = e.sData.Substring(3 * 12 + 4, 8)
                    sSN5 = e.sData.Substring(4 * 12 + 4, 8)
                    sSN6 = e.sData.Substring(5 * 12 + 4, 8)
                    sSN7 = e.sData.Substring(6 * 12 + 4, 8)

                    Dim i As Int32

                    If chk_EnvironmentLiveView.Checked = True Then
                        ' Slot order runs against the comparator numbering. The first slot is the
                        ' extension module, slots 2 to 6 are comparator modules 5 down to 1, and
                        ' the last slot is the ICM.
                        lbl_ExtensionModuleSN.Text = sSN1
                        lbl_ComparatorModuleReadSN5.Text = sSN2
                        lbl_ComparatorModuleReadSN4.Text = sSN3
                        lbl_ComparatorModuleReadSN3.Text = sSN4
                        lbl_ComparatorModuleReadSN2.Text = sSN5
                        lbl_ComparatorModuleReadSN1.Text = sSN6
                        lbl_ICM_SN.Text = sSN7

                        ' Compares each read serial of comparator modules 1 to 5 with the expected
                        ' value typed into the matching text box. Both controls are found by exact
                        ' name among the direct children of TabEnvironmentData. A missing name
                        ' yields Nothing, and the .Text access then throws.
                        For i = 0 To 4
                            If CType(TabEnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" & (i + 1).ToString("0")), TextBox).Text = _
                              CType(TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" & (i + 1).ToString("0")), Label).Text Then
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" & (i + 1).ToString("0")), Label).BackColor = cColorLightGreen
                            Else
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" & (i + 1).ToString("0")), Label).BackColor = cColorLightCoral
                            End If
                        Next

                        ' The extension module and ICM serials are compared as whole strings with
                        ' their own expected text boxes, so any extra space typed in the box shows
                        ' coral.
                        If lbl_ExtensionModuleSN.Text = tbo_ExpectedExtensionModuleSN.Text Then
                            lbl_ExtensionModuleSN.BackColor = cColorLightGreen
                        Else
                            lbl_ExtensionModuleSN.BackColor = cColorLightCoral
                        End If
                        If lbl_ICM_SN.Text = tbo_ExpectedICM_SN.Text Then
                            lbl_ICM_SN.BackColor = cColorLightGreen
                        Else
                            lbl_ICM_SN.BackColor = cColorLightCoral
                        End If
                    End If

                    ' Runs regardless of the live view. An extension module serial of exactly
                    ' "00000000" hides the option-extension label and signal selector, and any
                    ' other eight characters show them.
                    If sSN1 <> "00000000" Then
                        lbl_OptExt_LstOpt.Visible = True
                        muxc_OptExtD14_OptSigSel.Visible = True
                    Else
                        lbl_OptExt_LstOpt.Visible = False
                        muxc_OptExtD14_OptSigSel.Visible = False
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")

                    Dim ulPendingMask As UInt64
                    Dim ulMemorizedMask As UInt64
                    Dim ulEnableMask As UInt64
                    Dim i As Int32

                    ' Three 40-bit masks of 10 characters each follow one another: enable at 0 to
                    ' 9, memorized at 10 to 19 and pending at 20 to 29, so 30 characters are
                    ' needed. This order differs from the pending-then-memorized order of FSP004.
                    ulEnableMask = Convert.ToUInt64(e.sData.Substring(0 * 10, 10), 16)
                    ulMemorizedMask = Convert.ToUInt64(e.sData.Substring(1 * 10, 10), 16)
                    ulPendingMask = Convert.ToUInt64(e.sData.Substring(2 * 10, 10), 16)

                    ' For each interlock the loop sets the index, reads the entry's current data
                    ' with -1, overwrites three flags and copies the entry back.
                    ' piInterlockBitIndex is the only place the loop names the interlock, so it is
                    ' set before the read and copy calls. The read comes before the assignments so
                    ' that it cannot overwrite them.
                    For i = 39 To 0 Step -1
                        InterlocklistControl.piInterlockBitIndex = i
                        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                        InterlocklistControl.pbInterlockConditionallyEnabled = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulEnableMask, i))
                        ' Both capture flags are inverted: a set mask bit switches capturing of
                        ' that state off, and a clear bit switches it on.
                        InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(ulMemorizedMask, i)
                        InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(ulPendingMask, i)
                        ' No RefreshInterlockList call follows this loop, unlike the FSP004 and
                        ' FSP005 branches.
                        InterlocklistControl.CopyInterlockIntoInterlockList()
                    Next


                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")

                    ' Supply voltages arrive as signed 16-bit words of 4 hex characters. The
                    ' factor 0.00030517578125 equals 10/32768, so "1000" = 4096 gives 1.25 V and
                    ' "7FFF" gives just under 10 V. A word with its top bit set is negative, so
                    ' "FFFF" gives -1 times the factor.
                    dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0 * 4, 4), 16) * 0.00030517578125)
                    ' The two 12 V rails are also multiplied by 1.524, so "1000" gives 1.25 ×
                    ' 1.524 = 1.905 V.
                    dModuleAnalogPowerNeg12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(1 * 4, 4), 16) * 0.00030517578125) * 1.524
                    dModuleAnalogPowerPos12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2 * 4, 4), 16) * 0.00030517578125) * 1.524

                    ' Word 3 (characters 12 to 15) is skipped, and the digital rails are words 4
                    ' to 7, so the reply needs 32 characters. All seven values are stored in form
                    ' fields before the live-view check, so they stay current even while nothing
                    ' is shown.
                    dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4 * 4, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(5 * 4, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6 * 4, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(7 * 4, 4), 16) * 0.00030517578125)

                    If chk_EnvironmentLiveView.Checked = True Then

                        ' Each label shows two decimals and is coloured by passing the value, the
                        ' rail's max constant, its min constant and then the coral and green
                        ' colours.
                        lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")

                    ' Five comparator modules take 8 hex characters each: the first 4 are the
                    ' negative threshold word and the next 4 the positive one. Module index 4 has
                    ' only its positive threshold read, from characters 36 to 39, so 40 characters
                    ' are needed.
                    For i As Int32 = 0 To 4

                        If i < 4 Then
                            ' 0.000335693359375 equals 11/32768, so the signed word spans -11 V to
                            ' just under +11 V; for example, "2000" = 8192 gives 2.75 V.
                            strctComparatorModule(i).dNegAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8, 4), 16) * 0.000335693359375) 'NEG-RMP
                        End If
                        strctComparatorModule(i).dPosAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8 + 4, 4), 16) * 0.000335693359375) 'POS-RMP

                    Next

                    ' The thresholds are stored in strctComparatorModule whatever the live-view
                    ' setting; only the label and list updates below depend on it.
                    If chk_EnvironmentLiveView.Checked = True Then

                        Dim iLeftSideValue As Int32

                        ' Interlocks 0 to 8 hold the comparator set thresholds. An even index i is
                        ' the positive threshold of module i/2+1, and an odd index is the negative
                        ' threshold of module (i-1)/2+1; for example, i = 5 fills
                        ' lbl_ComparatorModuleSetNegThresholdValue3. These labels must be written
                        ' before the loop further down reads them back as the reference for the
                        ' tolerance band.
                        For i As Int32 = 0 To 8
                            Select Case i
                                Case 0, 2, 4, 6, 8
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & Convert.ToInt32(i / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(i).ToString("0.00") & "V"
                                Case 1, 3, 5, 7
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & Convert.ToInt32((i - 1) / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(i).ToString("0.00") & "V"
                            End Select
                        Next

                        For i As Int32 = 0 To 39
                            Select Case i
                                Case 0, 2, 4, 6, 8
                                    ' Convert.ToInt32 is applied to a Double quotient, but for the
                                    ' listed indices the division is exact, so no rounding occurs.
                                    ' Indices 9 to 39 match no Case and are left untouched.
                                    iLeftSideValue = Convert.ToInt32(i / 2)
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(iLeftSideValue).dPosAdjustedThresholdValue)
                                Case 1, 3, 5, 7
                                    iLeftSideValue = Convert.ToInt32((i - 1) / 2)
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(iLeftSideValue).dNegAdjustedThresholdValue)
                            End Select
                        Next

                        InterlocklistControl.RefreshInterlockList()

                        ' Each measured threshold is shown and coloured against a band around the
                        ' set value read from the labels filled above, using the tolerance in
                        ' tbo_FieldToleranceBand. CalcToleranceBandOfAccuracy is called with False
                        ' for the first limit argument and True for the second. Module 5 has no
                        ' negative threshold, so only its positive labels are set.
                        For i As Int32 = 0 To 4

                            If i < 4 Then
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & (i + 1).ToString("0")), Label).Text = strctComparatorModule(i).dNegAdjustedThresholdValue.ToString("0.00") & "V"
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(i).dNegAdjustedThresholdValue, _
                                                                                                                                                                                        CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                                                                    mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                                                                                                                                                                                                    False), _
                                                                                                                                                                                        CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                                                                    mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                                                                                                                                                                                                    True), _
                                                                                                                                                                                        cColorLightCoral, cColorLightGreen)
                            End If

                            CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & (i + 1).ToString("0")), Label).Text = strctComparatorModule(i).dPosAdjustedThresholdValue.ToString("0.00") & "V"
                            CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(i).dPosAdjustedThresholdValue, _
                                                                                                                                                                                        CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                                                                    mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                                                                                                                                                                                                    False), _
                                                                                                                                                                                        CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                                                                    mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                                                                                                                                                                                                    True), _
                                                                                                                                                                                        cColorLightCoral, cColorLightGreen)
                        Next

                    End If

                    ' Runs independently of the environment live view. With both views on, the
                    ' same actual values are written into the list, and the list is refreshed,
                    ' twice.
                    If InterlocklistControl.pbchk_LiveView_Checked = True Then

                        Dim iLeftSideValue As Int32

                        For i As Int32 = 0 To 39
                            Select Case i
                                Case 0, 2, 4, 6, 8
                                    iLeftSideValue = Convert.ToInt32(i / 2)
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(iLeftSideValue).dPosAdjustedThresholdValue)
                                Case 1, 3, 5, 7
                                    iLeftSideValue = Convert.ToInt32((i - 1) / 2)
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(iLeftSideValue).dNegAdjustedThresholdValue)
                            End Select
                        Next

                        InterlocklistControl.RefreshInterlockList()

                    End If


                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")

                    ' Measured comparator values are neither decoded nor stored while the
                    ' environment live view is off, unlike the FSP051 thresholds.
                    If chk_EnvironmentLiveView.Checked = True Then
                        Dim dTmp As Double

                        For i As Int32 = 0 To 4

                            ' Filter and direct values use the same 8-character layout and
                            ' 11/32768 scale as FSP051, with the filter word first and the direct
                            ' word second.
                            dTmp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8, 4), 16) * 0.000335693359375) 'FILTER
                            CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & (i + 1).ToString("0")), Label).Text = dTmp.ToString("0.00") & "V"
                            strctComparatorModule(i).dFilteredMeasuredValue = dTmp
                            ' Modules 1 to 4 are coloured against their positive and negative
                            ' threshold labels as currently displayed, so the colour depends on
                            ' the latest FSP051 reply having been shown. Module 5 has no negative
                            ' threshold, so -11 is used as its lower limit. That is -32768 ×
                            ' 11/32768, the lowest value this scale can give.
                            If i < 4 Then
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTmp, _
                                                                                                                                                                                mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                cColorLightCoral, cColorLightGreen)
                            Else
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTmp, _
                                                                                                                                                                                mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                -11, cColorLightCoral, cColorLightGreen)
                            End If

                            ' The direct word is the second half of the same 8-character slot, at
                            ' offset i*8+4, and is coloured by the same limits as the filter
                            ' value.
                            dTmp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8 + 4, 4), 16) * 0.000335693359375) 'DIRECT
                            CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & (i + 1).ToString("0")), Label).Text = dTmp.ToString("0.00") & "V"
                            strctComparatorModule(i).dDirectMeasuredValue = dTmp
                            If i < 4 Then
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTmp, _
                                                                                                                                                                                mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                cColorLightCoral, cColorLightGreen)
                            Else
                                CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTmp, _
                                                                                                                                                                                mod_Convert_StringToDouble(CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & (i + 1).ToString("0")), Label).Text), _
                                                                                                                                                                                -11, cColorLightCoral, cColorLightGreen)
                            End If

                        Next

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")

                    Dim dEnvironmentTemperature As Double
                    Dim dFPGATemperature As Double
                    Dim dRegulatorTemperature As Double

                    ' Each temperature is one byte of 2 hex characters, at offsets 2, 4 and 6,
                    ' after two skipped characters. Two hex digits parsed through Convert.ToInt16
                    ' always give 0 to 255, so there is no sign: "FF" reads as 255 °C, not -1.
                    dEnvironmentTemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0 * 2 + 2, 2), 16))
                    dFPGATemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(1 * 2 + 2, 2), 16))
                    dRegulatorTemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2 * 2 + 2, 2), 16))

                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The "00" format pads to two digits, so 7 shows as "07", and values of
                        ' 100 or more print three digits.
                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperature.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperature, _
                                                                                                          cdMaxEnvironmentTemperatureValue, _
                                                                                                          cdMinEnvironmentTemperatureValue, _
                                                                                                          cColorLightCoral, _
                                                                                                          cColorLightGreen)

                        lbl_FPGATemperatureValue.Text = dFPGATemperature.ToString("00") & "°C"
                        lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dFPGATemperature, _
                                                                                                          cdMaxFPGATemperatureValue, _
                                                                                                          cdMinFPGATemperatureValue, _
                                                                                                          cColorLightCoral, _
                                                                                                          cColorLightGreen)

                        lbl_RegulatorTemperatureValue.Text = dRegulatorTemperature.ToString("00") & "°C"
                        lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dRegulatorTemperature, _
                                                                                                           cdMaxRegulatorTemperatureValue, _
                                                                                                           cdMinRegulatorTemperatureValue, _
                                                                                                           cColorLightCoral, _
                                                                                                           cColorLightGreen)
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP066_ADT7410Temperatures")

                    ' Four signed 16-bit words sit at offsets 2, 6, 10 and 14 after two skipped
                    ' characters, so 18 characters are needed. 0.007781982421875 equals 255/32768,
                    ' so "0C80" = 3200 gives 24.90234375, shown as 24.9 °C. The words arrive in
                    ' reverse sensor order: the first fills index 3 (sensor D) and the last fills
                    ' index 0 (sensor A).
                    dExtTempSensor(3) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0 * 4 + 2, 4), 16) * 0.007781982421875)
                    dExtTempSensor(2) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(1 * 4 + 2, 4), 16) * 0.007781982421875)
                    dExtTempSensor(1) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2 * 4 + 2, 4), 16) * 0.007781982421875)
                    dExtTempSensor(0) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(3 * 4 + 2, 4), 16) * 0.007781982421875)

                    If chk_EnvironmentLiveView.Checked = True Then
                        lbl_ExtTempSensor_D.Text = dExtTempSensor(3).ToString("0.0") & "°C"
                        lbl_ExtTempSensor_C.Text = dExtTempSensor(2).ToString("0.0") & "°C"
                        lbl_ExtTempSensor_B.Text = dExtTempSensor(1).ToString("0.0") & "°C"
                        lbl_ExtTempSensor_A.Text = dExtTempSensor(0).ToString("0.0") & "°C"
                    End If


                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")

                    ' Controller values are 24-bit words of 6 hex characters. Appending "00"
                    ' shifts each word by 8 bits into a 32-bit string, so Convert.ToInt32 treats
                    ' the word's top bit as the sign: "000001" becomes 256 and "800000" becomes
                    ' -2147483648. That Int32 is then passed to the 32-bit scale conversion.
                    mmc_Adder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0 * 6, 6) & "00", 16))
                    mmc_Adder1.chk_ExpandControl_DoWork()
                    muxc_Adder1Summand2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(1 * 6, 6) & "00", 16))
                    muxc_Adder1Summand2.chk_ExpandControl_DoWork()
                    muxc_Adder1Summand1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(2 * 6, 6) & "00", 16))
                    muxc_Adder1Summand1.chk_ExpandControl_DoWork()

                    picc_PIController1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(3 * 6, 6) & "00", 16))
                    picc_PIController1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(4 * 6, 6) & "00", 16))
                    picc_PIController1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(5 * 6, 6) & "00", 16))
                    picc_PIController1.chk_ExpandControl_DoWork()

                    dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6 * 6, 6) & "00", 16))
                    dmc_DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                    muxc_ActualValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(7 * 6, 6) & "00", 16))
                    muxc_ActualValueC1.chk_ExpandControl_DoWork()
                    ' Nine words in all, so this reply needs 54 characters.
                    muxc_SetValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(8 * 6, 6) & "00", 16))
                    muxc_SetValueC1.chk_ExpandControl_DoWork()


                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")


                    ' Uses the same 24-to-32-bit conversion as FSP079, with six words: the three
                    ' PI outputs, then the difference multiplier, actual value and set value, so
                    ' 36 characters are needed.
                    picc_PIController2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0 * 6, 6) & "00", 16))
                    picc_PIController2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(1 * 6, 6) & "00", 16))
                    picc_PIController2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(2 * 6, 6) & "00", 16))
                    picc_PIController2.chk_ExpandControl_DoWork()

                    dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(3 * 6, 6) & "00", 16))
                    dmc_DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                    muxc_ActualValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(4 * 6, 6) & "00", 16))
                    muxc_ActualValueC2.chk_ExpandControl_DoWork()
                    muxc_SetValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(5 * 6, 6) & "00", 16))
                    muxc_SetValueC2.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP099_UdCorrectionValues")

                    ' Four words in the same format, in this order: PWM set value, correction
                    ' control, control value and actual value; 24 characters are needed.
                    muxc_PWMSetValue_0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0 * 6, 6) & "00", 16))
                    muxc_PWMSetValue_0.chk_ExpandControl_DoWork()

                    udcc_UdCorrectionControl0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(1 * 6, 6) & "00", 16))
                    udcc_UdCorrectionControl0.chk_ExpandControl_DoWork()
                    muxc_UdCorrection_0_CtrlValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(2 * 6, 6) & "00", 16))
                    muxc_UdCorrection_0_CtrlValue.chk_ExpandControl_DoWork()
                    muxc_UdCorrection_0_ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(3 * 6, 6) & "00", 16))
                    muxc_UdCorrection_0_ActualValue.chk_ExpandControl_DoWork()


                Case mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us")

                    ' Declared with upper bound 2, so three elements exist; only indices 0 and 1
                    ' are filled.
                    Dim double_FlowValue(2) As Double
                    Dim iArrayPtr As Int32
                    Dim sWaterFlowData As String
                    Dim liWaterFlow As Int64

                    For iArrayPtr = 0 To 1

                        ' The two 6-character fields are read in reverse. Pass 0 reads characters
                        ' 6 to 11 and pass 1 reads 0 to 5, so the second field in the reply
                        ' belongs to WaterMeasurementControl01.
                        sWaterFlowData = e.sData.Substring((1 - iArrayPtr) * 6, 6)
                        ' Convert.ToInt64 keeps the 24-bit period unsigned, so "FFFFFF" is
                        ' 16777215 rather than negative, unlike the Int32 path of the controller
                        ' values.
                        liWaterFlow = Convert.ToInt64(sWaterFlowData, 16)
                        ' The control is found by name with a two-digit suffix ("01", "02") and
                        ' converts the raw period into a flow value itself. This runs even with
                        ' the water flow live view off, because the interlock list below uses the
                        ' values.
                        double_FlowValue(iArrayPtr) = CType(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & (iArrayPtr + 1).ToString("00")), WaterMeasurementControl).f_dCalcFlowValue(liWaterFlow)

                        If chk_WaterFlowLiveView.Checked = True Then
                            ' Display only: the value is handed to the control and DoWork is
                            ' called while the water flow live view is ticked.
                            CType(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & (iArrayPtr + 1).ToString("00")), WaterMeasurementControl).pdValueToBeShownInLiveView = double_FlowValue(iArrayPtr)
                            CType(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & (iArrayPtr + 1).ToString("00")), WaterMeasurementControl).chk_ExpandControl_DoWork()
                        End If

                    Next

                    ' Flow values go to interlocks 28 and 29 in that order. pass counts the hits,
                    ' so 28 gets the value of WaterMeasurementControl01 and 29 that of 02, and
                    ' every other index is skipped.
                    If InterlocklistControl.pbchk_LiveView_Checked = True Then

                        Dim pass As Int32 = 0
                        For i As Int32 = 0 To 39
                            If i = 28 Or _
                               i = 29 Then
                                InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, double_FlowValue(pass))
                                pass += 1
                            End If
                        Next

                        InterlocklistControl.RefreshInterlockList()

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP103_WaterValveMuxValue")

                    ' The multiplexer and the valve control both get the same first 6-character
                    ' word, so this reply needs only 6 characters.
                    muxc_WaterValve.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0 * 6, 6) & "00", 16))
                    muxc_WaterValve.chk_ExpandControl_DoWork()

                    wvc_WaterValveControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0 * 6, 6) & "00", 16))
                    wvc_WaterValveControl.chk_ExpandControl_DoWork()

            End Select

        End If

        ' Called after every reply event, whether or not it matched this module or any FSP, and
        ' whatever live-view setting is active.
        DataLogger_Fill()

    End Sub

End Class
End Namespace
