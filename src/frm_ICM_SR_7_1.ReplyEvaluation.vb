Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_1
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Eventhandler"

    ''' <summary>
    ''' Handles every status reply but decodes only those addressed to this module's USI number and
    ''' module number, picking the branch by FSP index. DataLogger_Fill sits outside the address
    ''' check, so it runs for replies meant for other modules too. Nothing here catches exceptions:
    ''' a reply too short for a Substring or holding non-hex text throws out of this handler, and
    ''' DataLogger_Fill is then skipped for that event.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        'Check if the current event is meant for this module
        If e.iUSINr = Me.strctModulePosition.iUSINr And e.iModuleNr = Me.strctModulePosition.iModuleNr Then


            'Decode the requested FSP index
            Dim liFSPIndex As Integer = e.iFSP
            '#############################################################################################################
            '
            '  Start of recurring datagrams (produced via module internal task -> called periodically)
            '
            '#############################################################################################################

            'FSP001_ModuleStatus
            If liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus") Then

                ' With environment live view off, the status word is not decoded at all and the
                ' labels keep their last state. The interlock branches below run regardless of
                ' this checkbox.
                If Me.chk_EnvironmentLiveView.Checked = True Then

                    ' The whole reply is read as one hex number, so it must have at most 16 hex
                    ' digits; more throws OverflowException and non-hex text throws
                    ' FormatException.
                    Dim lUllModuleStatus As UInt64 = Convert.ToUInt64(e.sData, 16)                                                ' Get the entire module status information

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 23) Then                                         ' Bit 23 = Main Contactor closed
                        lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_MainContactorClosed.Text = "Main contactor closed"
                    Else
                        lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_MainContactorClosed.Text = "Main contactor open"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 22) Then                                         ' Bit 22 = Ext.ControllerLock active
                        lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                    Else
                        lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 21) Then                                         ' Bit 21 = PSS active
                        lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_PSSActive.Text = "PSS active"
                    Else
                        lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_PSSActive.Text = "PSS inactive"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 20) Then                                         ' Bit 20 = Controller enabled or locked
                        lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ControllerEnable.Text = "Controller enabled"
                    Else
                        lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ControllerEnable.Text = "Controller locked"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 11) Then                                         ' Bit 11 = Higher DC voltage source selected / V5on
                        lbl_V5_H_V6_L.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_V5_H_V6_L.Text = "Higher DC selected (V5on)"
                    Else
                        lbl_V5_H_V6_L.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_V5_H_V6_L.Text = "Lower DC selected (V6on)"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 8) Then                                          ' Bit 8 = USI in highspeed mode
                        lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                    Else
                        lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_USIInHighspeed.Text = "USI in Standard mode"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 5) Then                                          ' Bit 5 = Earliest tripline of all 4 channels not tripped
                        lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_NoInterlock.Text = "Tripline OK"
                    Else
                        lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_NoInterlock.Text = "Tripline tripped"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 2) Then                                          ' Bit 2 = Module ready
                        lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ModuleReady.Text = "Module Ready"
                    Else
                        lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ModuleReady.Text = "Module not Ready"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 1) Then                                          ' Bit 1 = Checksum OK
                        lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_CheckSum.Text = "Checksum OK"
                    Else
                        lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_CheckSum.Text = "Checksum failed"
                    End If

                    'Extract the power supply status nibble (4 bit) from the transmitted status
                    Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lUllModuleStatus, 16)
                        ' Codes 12 and 13 have no case of their own and fall to Case Else, which
                        ' shows the same state as 0. Codes 3, 4 and 8 are shown yellow and codes 5
                        ' and 7 green.
                        Case 0 'No Status readable
                            lbl_PowerSupplyStatus.Text = "No Status Readable"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 1 'Waiting for Parameters
                            lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 2 'Unit is Switched Off
                            lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 3 'Charging Capacitor Bank
                            lbl_PowerSupplyStatus.Text = "Charging Capacitor Bank"
                            lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                        Case 4 'Switching Unit On
                            lbl_PowerSupplyStatus.Text = "Switching Unit On"
                            lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                        Case 5 ' Unit is On (V5on or V6on)
                            lbl_PowerSupplyStatus.Text = "Unit is On"
                            lbl_PowerSupplyStatus.BackColor = Color.LightGreen

                        Case 6 'Controller Locked
                            lbl_PowerSupplyStatus.Text = "Controller Locked"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 7 'Controller Enabled
                            lbl_PowerSupplyStatus.Text = "Controller Enabled"
                            lbl_PowerSupplyStatus.BackColor = Color.LightGreen

                        Case 8 'Switching Unit Off
                            lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                            lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                        Case 9 'Contr. disab. by Software
                            lbl_PowerSupplyStatus.Text = "Contr. disab. by Software"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 10 'Controller disab. Externally
                            lbl_PowerSupplyStatus.Text = "Controller disab. Externally"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 11 'Resetting Interlocks
                            lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 14 'Power On Reset
                            lbl_PowerSupplyStatus.Text = "Power On Reset"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 15 'Undefined Status Info
                            lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case Else
                            lbl_PowerSupplyStatus.Text = "No Status readable"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                    End Select

                End If

                'FSP004_ModuleInterlocks
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks") Then


                ' Two 12-digit (48-bit) fields, pending first and memorized second, so the reply
                ' needs 24 chars. The loop covers bits 0 to 47 of each.
                Dim lulPendingInterlocks As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 12), 16)
                Dim lulMemorizedInterlocks As UInt64 = Convert.ToUInt64(e.sData.Substring(12, 12), 16)

                Dim liBit As Integer

                'Fill the values of all pending and memorized interlocks into the struct
                For liBit = 0 To ciNumberOfModuleInterlocks - 1
                    ' The memorized flag is passed before the pending flag; swapping them swaps
                    ' their meaning in the list.
                    InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(liBit,
                                                                                               mod_Functions_CheckIfSpecificBitIsSet(lulMemorizedInterlocks, liBit),
                                                                                               mod_Functions_CheckIfSpecificBitIsSet(lulPendingInterlocks, liBit))
                Next

                'Refresh the table and its texts
                InterlocklistControl.RefreshInterlockList()


                'FSP005_InterlocksEnable
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable") Then

                ' Only bits 0-47 are used; higher bits of the reply are ignored.
                Dim lul_ModuleInterlocksEnableMask As UInt64 = Convert.ToUInt64(e.sData, 16)
                Dim liBit As Integer 'Counter variable

                For liBit = 0 To ciNumberOfModuleInterlocks - 1
                    InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(liBit, mod_Functions_CheckIfSpecificBitIsSet(lul_ModuleInterlocksEnableMask, liBit))
                Next

                'Refresh the table and its texts
                InterlocklistControl.RefreshInterlockList()

                'FSP009_ModuleSerialNumber
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber") Then
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    ' The extension module SN is at chars 4-11 and the module SN at chars 16-23.
                    ' Chars 0-3 and 12-15 are not shown, and the reply needs 24 chars.
                    lbl_ExtensionModuleReadSN.Text = e.sData.Substring(4, 8)
                    lbl_ReadSN.Text = e.sData.Substring(16, 8)

                    ' This is a plain text comparison, so the expected text must match the
                    ' received hex digits exactly, including letter case and leading zeros.
                    If lbl_ExtensionModuleReadSN.Text = tbo_ExpectedExtensionModuleSN.Text Then
                        lbl_ExtensionModuleReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        lbl_ExtensionModuleReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                    If lbl_ReadSN.Text = tbo_ExpectedModule_SN.Text Then
                        lbl_ReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        lbl_ReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                    End If
                End If


                'FSP011_ModuleInterlocksMask_n
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n") Then
                ' Three 10-digit fields in the order enable, mask and pending; the reply needs 30
                ' chars.
                Dim lulEnableMask As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                Dim lulMaskMask As UInt64 = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                Dim lulPendingMask As UInt64 = Convert.ToUInt64(e.sData.Substring(20, 10), 16)

                Dim liInterlockBit As Integer = 47

                'Decode the loopcounter in descending order to meet the example of the manual (start at index 47) 
                'This is not necessary but good for giving the user a more clear interlock table
                Do
                    ' The index is set before the load and the write-back, so both act on the same
                    ' entry. Only the three flags below are changed between them.
                    InterlocklistControl.piInterlockBitIndex = liInterlockBit
                    InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                    InterlocklistControl.pbInterlockConditionallyEnabled = mod_Functions_CheckIfSpecificBitIsSet(lulEnableMask, liInterlockBit)
                    ' A set mask bit means the interlock is not captured, hence the inversion; the
                    ' same applies to the pending mask.
                    InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(lulMaskMask, liInterlockBit)
                    InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(lulPendingMask, liInterlockBit)

                    InterlocklistControl.CopyInterlockIntoInterlockList()

                    liInterlockBit -= 1
                Loop Until liInterlockBit < 0


                'FSP050_SupplyMonitoring
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring") Then
                ' Each field is a signed 16-bit value in 4 hex digits; Convert.ToInt16 with base
                ' 16 reads values from 8000 upward as negative. The factor is 10/32768 V per
                ' count. Example: "2000" = 8192 gives 2.5 V, and "E000" = -8192 gives -2.5 V.
                dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                ' The two 12 V rails are scaled by a further 1.524. Example: "6000" = 24576 gives
                ' 7.5 V, times 1.524 = 11.43 V.
                dModuleAnalogPowerNeg12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 1.524
                dModuleAnalogPowerPos12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 1.524
                ' Chars 12-15 are skipped; the digital rails start at char 16, so the reply needs
                ' 32 chars.
                dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)

                If Me.chk_EnvironmentLiveView.Checked = True Then
                    Me.lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") + "V"
                    ' Argument order is value, upper limit, lower limit, then the two colours.
                    lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") + "V"
                    Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") + "V"
                    Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                End If

                'FSP051_PotiValues
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP051_PotiValues") Then
                Dim liLoopCounter As Integer

                For liLoopCounter = 0 To 4
                    ' Each channel takes 8 hex digits: negative threshold first, positive at +4.
                    ' The factor is 11/32768 V per count. Example: "4000" = 16384 gives 5.5 V, and
                    ' "8000" gives -11.0 V, the lowest value a field can give. Channel 5 (index 4)
                    ' has no negative threshold, so chars 32-35 are not read and the reply needs
                    ' 40 chars.
                    If liLoopCounter < 4 Then strctComparatorModule(liLoopCounter).dNegAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                    strctComparatorModule(liLoopCounter).dPosAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter + 4, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                Next

                'Write values into the Labels:
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    Dim liLoop_for_lbl_ComparatorModulePosThresholdSetValueX As Integer
                    For liLoop_for_lbl_ComparatorModulePosThresholdSetValueX = 0 To 8
                        Select Case liLoop_for_lbl_ComparatorModulePosThresholdSetValueX
                            Case 0, 2, 4, 6, 8
                                ' Even index k maps to Pos label k/2+1 and odd k to Neg label
                                ' (k-1)/2+1. Example: k=6 gives Pos4 and k=7 gives Neg4, while 8
                                ' gives Pos5 with no Neg5. The divisions are exact, so the
                                ' rounding of Convert.ToInt32 never comes into play.
                                CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + Convert.ToInt32(liLoop_for_lbl_ComparatorModulePosThresholdSetValueX / 2 + 1).ToString("0")), Label).Text =
                                Me.InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(liLoop_for_lbl_ComparatorModulePosThresholdSetValueX).ToString("0.00") + "V" 'Indexes [0, 2, 4, 6, 8]
                            Case 1, 3, 5, 7
                                CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + Convert.ToInt32((liLoop_for_lbl_ComparatorModulePosThresholdSetValueX - 1) / 2 + 1).ToString("0")), Label).Text =
                                Me.InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(liLoop_for_lbl_ComparatorModulePosThresholdSetValueX).ToString("0.00") + "V" 'Indexes [1, 3, 5, 7]
                        End Select
                    Next

                    'CheckValuesAndSetColor of lbl_ComparatorModulePosThresholdValue1 and lbl_ComparatorModuleNegThresholdValue1
                    Dim liLoopCounter_lbl_ComparatorModulePosThresholdValue As Integer
                    ' These labels read back the set-value labels written by the loop above, so
                    ' that loop must run first. The set value used for the tolerance band is the
                    ' displayed text, already rounded to 0.01 V.
                    For liLoopCounter_lbl_ComparatorModulePosThresholdValue = 0 To 4
                        If liLoopCounter_lbl_ComparatorModulePosThresholdValue < 4 Then
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text = strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dNegAdjustedThresholdValue.ToString("0.00") + "V"
                            ' The band result with False is passed as the upper limit and the one
                            ' with True as the lower limit.
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dNegAdjustedThresholdValue,
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False),
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True),
                                                                                                                                                                                                                                         ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text = strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dPosAdjustedThresholdValue.ToString("0.00") + "V"
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dPosAdjustedThresholdValue,
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False),
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True),
                                                                                                                                                                                                                                         ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    Next
                End If

                ' This depends on the interlock list's own live view checkbox, not the environment
                ' one.
                If Me.InterlocklistControl.pbchk_LiveView_Checked = True Then
                    Dim lilooploopcounter As Integer
                    For lilooploopcounter = 0 To ciNumberOfModuleInterlocks - 1
                        Select Case lilooploopcounter
                            Case 0, 2, 4, 6, 8
                                ' Only indexes 0-8 match. Even k gets the positive threshold of
                                ' channel k/2; odd k gets the negative threshold of channel
                                ' (k-1)/2.
                                Call Me.InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(lilooploopcounter, strctComparatorModule(Convert.ToInt32(lilooploopcounter / 2)).dPosAdjustedThresholdValue)
                            Case 1, 3, 5, 7
                                Call Me.InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(lilooploopcounter, strctComparatorModule(Convert.ToInt32((lilooploopcounter - 1) / 2)).dNegAdjustedThresholdValue)
                        End Select
                    Next
                    Call Me.InterlocklistControl.RefreshInterlockList()

                End If

                'FSP052_ComparatorValues
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues") Then

                ' Unlike FSP051, nothing is decoded here while environment live view is off.
                ' dFilteredMeasuredValue and dDirectMeasuredValue then keep their last values.
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    Dim dTemp As Double

                    Dim liLoopCounter As Integer

                    For liLoopCounter = 0 To 4
                        ' The filtered value is at 8*i and the direct value at 8*i+4, with the
                        ' same 11/32768 V scale, so the reply needs 40 chars.
                        dTemp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                        CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (liLoopCounter + 1).ToString("0")), Label).Text = dTemp.ToString("0.00") + "V"
                        Me.strctComparatorModule(liLoopCounter).dFilteredMeasuredValue = dTemp
                        If liLoopCounter < 4 Then
                            ' The limits come from the measured-threshold label texts written by
                            ' the FSP051 branch, so they show the last FSP051 reply seen with live
                            ' view on.
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                                                                                                                           mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                           mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                           ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            ' Channel 5 has no negative threshold label. -11 is the lowest value a
                            ' field can decode to (-32768 * 11/32768), so only the upper limit can
                            ' fail.
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                                                                                                          mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                         -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If

                        dTemp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter + 4, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                        CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (liLoopCounter + 1).ToString("0")), Label).Text = dTemp.ToString("0.00") + "V"
                        Me.strctComparatorModule(liLoopCounter).dDirectMeasuredValue = dTemp
                        If liLoopCounter < 4 Then
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                                                                                                                                mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                                mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                                ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                           mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                          -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If
                    Next
                End If


                'FSP069_MuxBalanceCtrl
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP069_MuxBalanceCtrl") Then
                ' Each field is a 24-bit value of 6 hex digits. Appending "00" shifts it left by 8
                ' bits, so its top bit becomes the Int32 sign bit. Example: "FFFFFF" becomes
                ' "FFFFFF00", which is -256. "400000" becomes "40000000", which is 1073741824.
                ' Fields run in reverse order: 2_2 is at chars 0-5 and 1_1 at chars 18-23.
                MuxControlBalanceCtrl_2_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                MuxControlBalanceCtrl_2_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))

                MuxControlBalanceCtrl_1_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                MuxControlBalanceCtrl_1_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))

                ' Values are stored on every reply; the controls are redrawn only while controller
                ' live view is checked.
                If chk_ControllerLiveView.Checked = True Then
                    MuxControlBalanceCtrl_2_2.chk_ExpandControl_DoWork()
                    MuxControlBalanceCtrl_2_1.chk_ExpandControl_DoWork()
                    MuxControlBalanceCtrl_1_2.chk_ExpandControl_DoWork()
                    MuxControlBalanceCtrl_1_1.chk_ExpandControl_DoWork()
                End If

                'FSP079_Controller_1_Values
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values") Then
                PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))

                DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))

                Me.dBalanceAdderXOut(1) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                Me.dBalanceAdderXOut(0) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))

                If chk_ControllerLiveView.Checked = True Then
                    PiControllerControl1.chk_ExpandControl_DoWork()
                    DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                    lbl_balanceAdder2_out.Text = dBalanceAdderXOut(1).ToString("0.00") + "V"
                    lbl_balanceAdder1_out.Text = dBalanceAdderXOut(0).ToString("0.00") + "V"
                End If

                'FSP089_Adders_Values
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP089_Adders_Values") Then

                ' Layout: the adder index 1 sum is at chars 0-5 with its 2_2 and 2_1 inputs after
                ' it. The adder index 0 sum is at chars 18-23 with its 1_2 and 1_1 inputs after
                ' it.
                Me.dAdderXSumOut(1) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                Me.dAdderXSumOut(0) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))

                MuxControlAdder2_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                MuxControlAdder2_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))

                MuxControlAdder1_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                MuxControlAdder1_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))

                If chk_ControllerLiveView.Checked = True Then
                    lbl_Adder2SumOut.Text = dAdderXSumOut(1).ToString("0.00") + "V"
                    MuxControlAdder2_2.chk_ExpandControl_DoWork()
                    MuxControlAdder2_1.chk_ExpandControl_DoWork()

                    lbl_Adder1SumOut.Text = dAdderXSumOut(0).ToString("0.00") + "V"
                    MuxControlAdder1_2.chk_ExpandControl_DoWork()
                    MuxControlAdder1_1.chk_ExpandControl_DoWork()
                End If

                'FSP096_ExtSPI_ID
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP096_ExtSPI_ID") Then
                'Only do the next steps if this program is not currently loading
                If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then

                    Dim liChannel As Integer
                    Dim liIndexOfTabpageAndSPIHub As Integer
                    Dim lsSPIID As String
                    Dim liModuleIndex, liModuleVersion As Integer

                    For liChannel = 1 To 4
                        ' IndexOfKey returns -1 for a missing key, and TabPages(-1) then throws
                        ' ArgumentOutOfRangeException.
                        liIndexOfTabpageAndSPIHub = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liChannel.ToString) 'Get the correct index of SPI hub dependent on the configuration of PB06
                        ' Channels run in reverse in 12-digit blocks: channel 4 is at chars 0-11
                        ' and channel 1 at chars 36-47, so the reply needs 48 chars. Only the
                        ' first 4 digits of a block are read: module index, then version.
                        lsSPIID = e.sData.Substring((4 - liChannel) * 12, 12)
                        liModuleIndex = Convert.ToInt32(lsSPIID.Substring(0, 2), 16)
                        liModuleVersion = Convert.ToInt32(lsSPIID.Substring(2, 2), 16)
                        ' Only channels marked present by the FSP106 branch are updated; other
                        ' channels keep their current selection.
                        If Me.bArraySPIModuleAvailable(liChannel - 1) = True Then
                            ' Combo entries are offset by one, so module index 0 selects entry 1.
                            ' An index past the last entry throws ArgumentOutOfRangeException.
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_SelectConnectedModule_SPI_CH" + liChannel.ToString("0")), ComboBox).SelectedIndex = liModuleIndex + 1
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_SelectConnectedModule_SPI_CH" + liChannel.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged

                            ' The version selects its entry directly, without an offset.
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_ModuleVersion_SPI_CH" + liChannel.ToString("0")), ComboBox).SelectedIndex = liModuleVersion
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_ModuleVersion_SPI_CH" + liChannel.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                        End If
                    Next
                End If

                'FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us") Then
                'Declare the required variables for calculating the values
                Dim lsIDValue As String 'Variable used to store the current string to be decoded
                ' FSP100 holds 16-bit pulse periods, 4 hex digits each. Collector 1 is at chars
                ' 20-23 and collector 2 at chars 16-19. Hub 1 ADC 0 and 1 are at chars 12-15 and
                ' 8-11, and hub 2 ADC 0 and 1 at chars 4-7 and 0-3. The hub offset is 12 -
                ' (m*4*(m-1) + adc*4); for example m=2, adc=1 gives 12 - (8 + 4) = 0. Flows land
                ' in array slots 0-1 for the collectors and m*2+adc (2-5) for the hubs. The array
                ' is local, so a hub tab with no uc_SPI_IO_Extension_Module_00_00 leaves its two
                ' slots at 0. A tab with several such controls makes each one overwrite the same
                ' two slots.
                Dim ldWaterflowTimeBetweenTwoPulses As Long 'Variable used to store the current water flow measurement time
                'Declare the array used to store the values for calculating the overall flow sum
                Dim dThresholdValues(5) As Double

                'Start of calculating the Water flow of the collectors connected to the Icm 7.0 module
                For liLoopCounter As Integer = 0 To 1

                    'Create the lsIDValue-string, which will be used to store and decode the width value of the pulse time from FSP100
                    lsIDValue = e.sData.Substring((1 - liLoopCounter) * 4 + 16, 4) 'Depending on the channel, the starting index of the string has to be shifted
                    'Calculate the ldWaterflowTimeBetweenTwoPulses from the lsIDValue-string
                    ldWaterflowTimeBetweenTwoPulses = Convert.ToInt64(lsIDValue, 16)

                    'Calculate and store the value of the waterflow in liters
                    dThresholdValues(liLoopCounter) = CType(Me.tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (liLoopCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(ldWaterflowTimeBetweenTwoPulses)
                    'Expand and update the channels values
                    If Me.chk_WaterFlowLiveView.Checked = True Then
                        ' Only the two collector controls get a live view value; hub flows reach
                        ' only the interlock list below.
                        CType(Me.tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (liLoopCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pdValueToBeShownInLiveView = dThresholdValues(liLoopCounter)
                        CType(Me.tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (liLoopCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).chk_ExpandControl_DoWork()
                    End If
                Next

                'Start of calculating the Water flow of the collectors connected to the Icm 3.0 module and the Icm 7.1 Hub
                For liSPIModule As Integer = 1 To 2
                    'Get the correct index of SPI hub dependent on the configuration of PB06
                    Dim liIndexOfTabpageAndSPIHub As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liSPIModule.ToString())

                    'Loop through all controls of the SPI hub tab page which are a uc_SPI_IO_Extension_Module_00_00
                    For Each item In Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                        'Only evaluate the control if it is an uc_SPI_IO_Extension_Module_00_00
                        If TypeOf item Is uc_SPI_IO_Extension_Module_00_00 Then

                            'Loop for decoding all ADC values (2) belonging to a ADC module
                            For liADC As Integer = 0 To 1

                                'Create the liIndexOfValuePosition-variable, which will be used to decode the start position of the string
                                Dim liIndexOfValuePosition As Integer = 12 - (liSPIModule * 4 * (liSPIModule - 1) + liADC * 4)

                                'Create the lsIDValue-string, which will be used to store and decode the width value of the pulse time from FSP100
                                lsIDValue = e.sData.Substring(liIndexOfValuePosition, 4)
                                'Calculate the ldWaterflowTimeBetweenTwoPulses from the lsIDValue-string
                                ldWaterflowTimeBetweenTwoPulses = Convert.ToInt64(lsIDValue, 16)

                                'Calculate and store the value of the waterflow in liters
                                dThresholdValues(liSPIModule * 2 + liADC) = CType(item.Controls("WaterMeasurementControl" + (liADC + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(ldWaterflowTimeBetweenTwoPulses)

                            Next

                        End If
                    Next
                Next

                'Write the water flow values into the interlock list
                If Me.InterlocklistControl.pbchk_LiveView_Checked = True Then
                    ' Slots are handed out in ascending index order, not in Case order: 28 gets
                    ' slot 0, 29 gets slot 1, and 36, 37, 38 and 39 get slots 2 to 5. Adding an
                    ' index to the Case list shifts every later slot.
                    Dim liFlowNo As Integer = 0
                    'Loop for writing the Waterflows into the interlock indexes they belong to
                    For liCurrentValueToBeEvaluated As Integer = 0 To ciNumberOfModuleInterlocks - 1
                        Select Case liCurrentValueToBeEvaluated
                            Case 28, 29, 36 To 39 'Indexes of the water flows of the Icm 7.0 module and of the ADC channels connected to the water flow collectors
                                Call Me.InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(liCurrentValueToBeEvaluated, dThresholdValues(liFlowNo))
                                liFlowNo += 1
                        End Select

                    Next
                    Call Me.InterlocklistControl.RefreshInterlockList()
                End If

                ' Decode the datagram with FSP101
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP101_WaterFlow_ValidTimeConfig") Then

                ' This string carries over between loop passes. A second uninitialized ADC module
                ' starts from the text the first one left, not from e.sData.
                Dim lsFSP101String As String = e.sData

                For Each myItem In Me.uc_SPI_IO_Hub_AdministrationListAboutConnectedModules

                    If TypeOf myItem Is uc_SPI_ADC_Module_03_00 Then
                        Dim myUCSPI_ADC_Module_03_00 As New uc_SPI_ADC_Module_03_00
                        myUCSPI_ADC_Module_03_00 = CType(myItem, uc_SPI_ADC_Module_03_00)
                        'Only write the interlocks in the parameter collection of the selected ADC module
                        If Not myUCSPI_ADC_Module_03_00.bFSP101InitializationDone Then
                            ' The module number is the last character of the control name. A
                            ' non-digit there throws a FormatException. Numbers other than 1 and 2
                            ' are never sent and stay uninitialized, so they are checked again on
                            ' every FSP101 reply.
                            Dim iWhichADCModuleFromHub As Integer = Convert.ToInt32(mod_Functions_StringRight(myUCSPI_ADC_Module_03_00.Name, 1))

                            Select Case iWhichADCModuleFromHub
                                Case 2
                                    ' Module 2 zeroes chars 0-7 and keeps chars 8-23. The result
                                    ' stays 24 chars, so e.sData must hold at least 24.
                                    lsFSP101String = "00000000" + lsFSP101String.Substring(8, 16)
                                Case 1
                                    ' Module 1 zeroes chars 8-15 and keeps chars 0-7 and 16-23.
                                    lsFSP101String = lsFSP101String.Substring(0, 8) + "00000000" + lsFSP101String.Substring(16, 8)
                            End Select

                            'Only update the values of channel one and two from the selected hub (ADC Module 0 and 1)
                            If iWhichADCModuleFromHub > 0 And iWhichADCModuleFromHub < 3 Then
                                mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", lsFSP101String)
                                ' Once set, this handler skips the module on later FSP101 replies,
                                ' so each module's write is queued only once.
                                myUCSPI_ADC_Module_03_00.bFSP101InitializationDone = True
                            End If

                        End If
                    End If
                Next


                'FSP106_ExtSPI_Status
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP106_ExtSPI_Status") Then

                'Only do the next steps if this program is not currently loading
                If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then

                    Dim llStatusBits As ULong = Convert.ToUInt64(e.sData, 16)
                    Dim bScanPeripherials As Boolean = False

                    ' Bit 16 clear means a hub is present. Bits 8-11 belong to channels 1-4 (bit =
                    ' channel + 7).
                    If mod_Functions_CheckIfSpecificBitIsSet(llStatusBits, 16) = False Then 'If hub is connected do:
                        For liLoopCounter As Integer = 1 To 4
                            Dim liIndexOfTabpageAndSPIHubCH As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liLoopCounter.ToString)
                            ' By this code, a set channel bit marks the channel empty and a clear
                            ' bit marks a module present.
                            If mod_Functions_CheckIfSpecificBitIsSet(llStatusBits, liLoopCounter + 7) = True Then 'Check if any status of the connected slaves has changed
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).Text = "No connection status available"
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

                                'No SPI module has been connected to channel x
                                Me.bArraySPIModuleAvailable(liLoopCounter - 1) = False

                            Else
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).Text = "An unidentifiable module is connected to this SPI hub channel"
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow

                                'A module is connected to SPI hub channel x. It will be analyzed in the next step and the simulation files set
                                Me.bArraySPIModuleAvailable(liLoopCounter - 1) = True
                                ' However many channels show a module, at most one FSP096 read is
                                ' queued per status reply.
                                bScanPeripherials = True
                            End If
                        Next

                        If bScanPeripherials = True Then
                            ' No ID read is requested while a file is loading, so channel combos
                            ' are not refreshed then.
                            If ProjectWideVariables.bCurrentlyLoadingFile = False Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_ExtSPI_ID", "")
                            End If
                        End If
                    Else 'Clear all SPI information from interface since no SPI-Hub has been configured in PB06:
                        ' This branch only rewrites the labels. bArraySPIModuleAvailable keeps the
                        ' values from the last reply that showed a hub.
                        For liLoopCounter As Integer = 1 To 4
                            Dim liIndexOfTabpageAndSPIHubCH As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liLoopCounter.ToString)
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHubCH).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).Text = "No SPI Hub available"
                            ' This fixed colour marks the no-hub state, apart from the coral and
                            ' yellow used above.
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHubCH).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).BackColor = Color.FromArgb(211, 225, 250)
                        Next
                    End If
                End If

                'FSP123_ICM_OnBoard_ADC_ScaledValues
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP123_ICM_OnBoard_ADC_ScaledValues") Then
                ' The channels run in reverse: chars 0-3 go to label 4 and chars 12-15 to label 1.
                ' The scale is the same 11/32768 V per count.
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    'Get the index of the tab which is used to show the current 4 ADC values of the Icm 7.1.
                    Dim iIndexOfTabPageEnvironment As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                    'Decode the 4 ADC values which are transmitted by FSP123
                    For liCounter As Integer = 0 To 3
                        'Create a double variable and assign the decoded value of the string which is used to trasmit the value
                        Dim dOnBoardADCValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(liCounter * 4, 4), 16) * 0.000335693359375)
                        'Create a string variable used to write the value to the according control
                        Dim sText As String = dOnBoardADCValue.ToString("0.00") + "V"
                        'Show the value of the ADCs in the specific Label for the ADC channel
                        CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPageEnvironment).Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" + (4 - liCounter).ToString("0")), Label).Text = sText
                    Next liCounter
                End If

                'FSP124_OnBoard_ADCUserOffset
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP124_OnBoard_ADCUserOffset") Then
                'Get the index of the tab which holds the user define offset for the Icm 7.1.
                Dim iIndexOfTabPageEnvironment As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                'Decode the 4 ADC user defined offset values which are transmitted by FSP124
                For liCounter As Integer = 1 To 4
                    'Create a long variable and assign the decoded value of the string which is used to trasmit the value
                    Dim lOnBoardADCUserOffsetInSignedInt16 As Long = Convert.ToInt64(Convert.ToInt16(e.sData.Substring(12 - ((liCounter - 1) * 4), 4), 16))
                    'Create a double variable and assign the decoded value of the string which transmitted the value
                    Dim dOnBoardADCUserOffsetInDouble As Double = Convert.ToDouble(lOnBoardADCUserOffsetInSignedInt16)
                    'Calculate the decoded value of the string which is used to trasmit the value in Volts (V)
                    Dim dOnBoardADCUserOffsetValue As Double = dOnBoardADCUserOffsetInDouble * 0.000335693359375
                    'Show the value of the ADC user defined offset in the specific TextBox for the ADC channel
                    CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPageEnvironment).Controls("tbo_OnBoardADC_UserOffsetCH" + liCounter.ToString("0")), TextBox).Text = dOnBoardADCUserOffsetValue.ToString("0.0000")
                Next

                'FSP125_OnBoard_ADCUserGain
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP125_OnBoard_ADCUserGain") Then
                'Get the index of the tab which holds the user define gain for the Icm 7.1.
                Dim iIndexOfTabPageEnvironment As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                'Decode the 4 ADC user defined gain values which are transmitted by FSP125
                For liCounter As Integer = 1 To 4
                    'Create a long variable and assign the decoded value of the string which is used to trasmit the value
                    Dim lOnBoardADCUserGainInUnsignedInt16 As Long = Convert.ToInt64(e.sData.Substring(12 - ((liCounter - 1) * 4), 4), 16)
                    'Create a double variable and assign the decoded value of the string which transmitted the value
                    Dim dOnBoardADCUserGainInDouble As Double = Convert.ToDouble(lOnBoardADCUserGainInUnsignedInt16)
                    'Calculate the gain factor from the decoded value
                    Dim dOnBoardADCUserGainValue As Double = dOnBoardADCUserGainInDouble / 16384
                    'Show the value of the ADC user defined gain in the specific TextBox for the ADC channel
                    CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPageEnvironment).Controls("tbo_OnBoardADC_UserGainCH" + liCounter.ToString("0")), TextBox).Text = dOnBoardADCUserGainValue.ToString("0.0000")
                Next
            End If

            '#############################################################################################################
            '
            '  End of recurring datagrams (produced via module internal task -> called periodically)
            '
            '#############################################################################################################
        End If

        'LOG TAB: Data Logger:
        'This sub stores the current value of each datapoint of the module into a csv file. 
        DataLogger_Fill()
    End Sub

#End Region

End Class
End Namespace
