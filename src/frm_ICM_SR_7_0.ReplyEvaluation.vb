' Decodes each hex-text reply that arrives for this form's module and routes its fields into
' labels, combo boxes, text boxes, live-view controls, the interlock list and form-level value
' stores. A single handler first filters on USI and module number, then picks a branch by the
' reply's FSP number. Each branch slices fixed-width hex fields out of e.sData, scales them and
' shows them, most of them only while the matching live-view box is checked. Some branches feed
' others: FSP106 records which SPI hub channels hold a module and requests FSP096, whose reply
' then fills only those channels. FSP051 fills threshold labels that FSP052 later reads back as
' colour limits, and the data logger is filled after every event.
Imports ACU_Controls
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants

Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form


#Region "##### Event that is invoked each time when a USI data stream has been received ..."
    ''' <summary>
    ''' Runs once per received USI data stream. Every field is fixed-width hex text at a fixed
    ''' offset in e.sData. A reply shorter than a branch expects makes Substring throw, and a
    ''' non-hex character makes Convert throw. Neither exception is caught here, so the rest of that
    ''' branch and the DataLogger_Fill call are skipped when it happens.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        ' Scratch variables are shared by several branches and none carries a value from one
        ' branch to another. iTemp18, for example, is a counter in FSP100, a channel digit in
        ' FSP101 and a tab-page index in FSP123 to FSP125.
        Dim iFSP As Integer
        Dim bTempBoolean As Boolean
        Dim uiTempLong As ULong
        Dim dwTempLong As ULong
        Dim fsTempLong As ULong
        Dim iTemp_dwLong As ULong
        Dim iTemp_dwLongUpper As ULong
        Dim iTemp_dwLongLower As ULong
        Dim piInterlockBitIdx As Integer
        Dim iTemp1 As Integer
        Dim iTemp2 As Integer
        Dim iTemp4 As Integer
        Dim dTempVar As Double
        Dim sTempString As String
        Dim iTemp12 As Integer
        ' Sized by ReDim only in FSP100, to six entries indexed 0 to 5.
        Dim adTempArray() As Double
        Dim iTemp13 As Integer
        Dim sDataString As String
        Dim lValue As Long
        Dim iTemp14 As Integer
        Dim iTemp15 As Integer
        Dim iTemp16 As Integer
        Dim iTemp17 As Integer

        ' Loop variable for the extension modules found directly on a hub tab page in FSP100.
        Dim oSPIHubAvailableModule As uc_SPI_IO_Extension_Module_00_00

        'Variables for new FSP101:
        Dim iTemp18 As Integer
        Dim sDataStringFSP101 As String

        'New variables for FSP124 and FSP125:
        Dim dValue As Double

        ' Replies for other USI lines or module slots do nothing here, although DataLogger_Fill at
        ' the end still runs for them.
        If (e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr) Then
            iFSP = e.iFSP

            ' Each Case expression converts an FSP name string to its number. VB evaluates the
            ' Case expressions in order until one equals iFSP, so a number that matches none of
            ' them falls through without effect.
            Select Case iFSP
#Region "### FSP001 - Get_Actual_Module_Status_byte1_byte2 ###"
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' Everything in FSP001 is display-only, so with environment live view
                    ' unchecked the reply is discarded.
                    If chk_EnvironmentLiveView.Checked Then
                        ' The whole reply is parsed as one hex number, so it must fit in 16 hex
                        ' digits or ToUInt64 throws an OverflowException. Each tested bit sets a
                        ' label green when set and coral when clear.
                        uiTempLong = System.Convert.ToUInt64(e.sData, 16)

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 23) Then
                            lbl_MainContactorClosed.BackColor = cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            lbl_MainContactorClosed.BackColor = cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 22) Then
                            lbl_ExtControllerLock.BackColor = cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                        Else
                            lbl_ExtControllerLock.BackColor = cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 21) Then
                            lbl_PSSActive.BackColor = cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            lbl_PSSActive.BackColor = cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 20) Then
                            lbl_ControllerEnable.BackColor = cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            lbl_ControllerEnable.BackColor = cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 11) Then
                            lbl_V5_H_V6_L.BackColor = cColorLightGreen
                            lbl_V5_H_V6_L.Text = "Higher DC selected (V5on)"
                        Else
                            lbl_V5_H_V6_L.BackColor = cColorLightCoral
                            lbl_V5_H_V6_L.Text = "Lower DC selected (V6on)"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 8) Then
                            lbl_USIInHighspeed.BackColor = cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 5) Then
                            lbl_NoInterlock.BackColor = cColorLightGreen
                            lbl_NoInterlock.Text = "Tripline OK"
                        Else
                            lbl_NoInterlock.BackColor = cColorLightCoral
                            lbl_NoInterlock.Text = "Tripline tripped"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 2) Then
                            lbl_ModuleReady.BackColor = cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 1) Then
                            lbl_CheckSum.BackColor = cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If

                        ' The nibble taken at position 16 is a power-supply state code. Codes 12
                        ' and 13, and any other unlisted value, fall to Case Else, which shows the
                        ' same message as code 0. Yellow marks the transitional states 3, 4 and 8,
                        ' and green the running states 5 and 7.
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(uiTempLong, 16)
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
                            Case Else
                                lbl_PowerSupplyStatus.Text = "No Status readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                        End Select
                    End If
#End Region
#Region "### FSP004 - Get_Interlock_Status_16_Interlocks_in_6_Byte ###"
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    ' The reply carries two 48-bit fields of 12 hex digits each. The first field
                    ' is passed as the third argument of the list write and the second field as
                    ' its second argument, and bit n of each goes to interlock n.
                    dwTempLong = System.Convert.ToUInt64(e.sData.Substring(0, 12), 16)
                    'Interlocklist pending
                    fsTempLong = System.Convert.ToUInt64(e.sData.Substring(12, 12), 16)
                    ' Only bit indexes 0 to ciNumberOfModuleInterlocks - 1 are tested, so higher
                    ' bits of either field are dropped. The list is redrawn once, after all
                    ' entries are written, rather than once per entry.
                    For piInterlockBitIdx = 0 To ciNumberOfModuleInterlocks - 1
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(piInterlockBitIdx, mod_Functions_CheckIfSpecificBitIsSet(fsTempLong, piInterlockBitIdx), mod_Functions_CheckIfSpecificBitIsSet(dwTempLong, piInterlockBitIdx))
                    Next
                    Call InterlocklistControl.RefreshInterlockList()
#End Region
#Region "### FSP005 - Set_Interlock_Enable ###"
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    ' The whole reply is parsed as one hex number, so it must fit in 16 hex
                    ' digits. Bit n sets the hardware-jumper armed state of interlock n.
                    iTemp_dwLong = System.Convert.ToUInt64(e.sData, 16)
                    For piInterlockBitIdx = 0 To ciNumberOfModuleInterlocks - 1
                        InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(piInterlockBitIdx, mod_Functions_CheckIfSpecificBitIsSet(iTemp_dwLong, piInterlockBitIdx))
                    Next
                    'An extended interlock list needs to be refreshed entirely
                    Call InterlocklistControl.RefreshInterlockList()
#End Region
#Region "### FSP009 - Get_Module_Serial_Number ###"
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    If chk_EnvironmentLiveView.Checked Then
                        ' Two serial numbers sit at fixed offsets: characters 4 to 11 hold the
                        ' extension module's and 16 to 23 the module's own, and the other
                        ' characters are ignored. The match against the expected text boxes is an
                        ' exact, case-sensitive string comparison, so extra spaces or different
                        ' letter case in a text box turn the label coral.
                        lbl_ExtensionModuleReadSN.Text = e.sData.Substring(4, 8)
                        lbl_ReadSN.Text = e.sData.Substring(16, 8)
                        If lbl_ExtensionModuleReadSN.Text = tbo_ExpectedExtensionModuleSN.Text Then
                            lbl_ExtensionModuleReadSN.BackColor = cColorLightGreen
                        Else
                            lbl_ExtensionModuleReadSN.BackColor = cColorLightCoral
                        End If

                        If lbl_ReadSN.Text = tbo_ExpectedModule_SN.Text Then
                            lbl_ReadSN.BackColor = cColorLightGreen
                        Else
                            lbl_ReadSN.BackColor = cColorLightCoral
                        End If
                    End If
#End Region
#Region "### FSP011 - Get_Interlock_Mask_16_Interlocks_in_16_Byte ###"
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    ' Three 40-bit masks of 10 hex digits each. Characters 0 to 9 give the
                    ' conditional-enable bits. Characters 10 to 19 and 20 to 29 give bits whose
                    ' set state switches memorized or pending capture off.
                    iTemp_dwLong = System.Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    iTemp_dwLongUpper = System.Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    iTemp_dwLongLower = System.Convert.ToUInt64(e.sData.Substring(20, 10), 16)
                    ' Walks the interlocks from the highest index to the lowest. For each one, the
                    ' bit index is selected and its entry read before the three flags are
                    ' assigned, and the copy back comes last. Each pass is therefore a
                    ' read-modify-write of a single entry.
                    For piInterlockBitIdx = ciNumberOfModuleInterlocks - 1 To 0 Step (-1)
                        InterlocklistControl.piInterlockBitIndex = piInterlockBitIdx
                        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                        InterlocklistControl.pbInterlockConditionallyEnabled = mod_Functions_CheckIfSpecificBitIsSet(iTemp_dwLong, piInterlockBitIdx)
                        InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(iTemp_dwLongUpper, piInterlockBitIdx)
                        InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(iTemp_dwLongLower, piInterlockBitIdx)
                        Call InterlocklistControl.CopyInterlockIntoInterlockList()
                    Next
#End Region
#Region "### FSP050 - Get_Supply_Monitoring_Values ###"
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Each rail is a signed 16-bit hex field times 0.00030517578125, which equals
                    ' 10/32768, so full scale is about 10 V. ToInt16 reads "FFFF" as -1, and
                    ' "2000" = 8192 gives 2.50 V. Characters 12 to 15 are skipped.
                    dModuleAnalogPowerPos2_75V = System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125
                    ' The two 12 V rails get an extra factor of 1.524 on top of the common scale,
                    ' so "2000" becomes 2.5 × 1.524 = 3.81 V.
                    dModuleAnalogPowerNeg12_0V = System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125 * 1.524
                    dModuleAnalogPowerPos12_0V = System.Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125 * 1.524
                    dModuleDigitalPowerPos5_0V = System.Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos3_3V = System.Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos2_5V = System.Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos1_2V = System.Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125

                    ' The stored values above are updated on every reply; only the labels depend
                    ' on the live-view box. Limits are passed as maximum, then minimum.
                    If chk_EnvironmentLiveView.Checked Then
                        ' ToString("0.00") rounds only the displayed text, so 2.7469 shows as
                        ' 2.75V. The colour check on the next line uses the unrounded stored
                        ' value.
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
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)
                    End If
#End Region
#Region "### FSP051 - Get_Poti_Values ###"
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ' Five comparator modules use 8 hex digits each, 40 characters in all: a
                    ' signed 16-bit negative threshold at i*8 and a positive threshold at i*8+4.
                    ' Array entry 4 has no negative threshold, so only its positive field at
                    ' characters 36 to 39 is read. The scale 0.000335693359375 is 11/32768, so
                    ' "4000" = 16384 gives 5.50 V and "C000" gives -5.50 V.
                    For iTemp4 = 0 To 4
                        If iTemp4 < 4 Then
                            strctComparatorModule(iTemp4).dNegAdjustedThresholdValue = System.Convert.ToInt16(e.sData.Substring((iTemp4 * 8), 4), 16) * 0.000335693359375
                        End If
                        strctComparatorModule(iTemp4).dPosAdjustedThresholdValue = System.Convert.ToInt16(e.sData.Substring((iTemp4 * 8) + 4, 4), 16) * 0.000335693359375
                    Next

                    If chk_EnvironmentLiveView.Checked Then
                        ' Even interlock indexes 0 to 8 feed the positive set-value labels 1 to 5,
                        ' and odd indexes 1 to 7 feed the negative labels 1 to 4. Index 6, for
                        ' example, fills lbl_ComparatorModulePosThresholdSetValue4, and index 5
                        ' fills lbl_ComparatorModuleNegThresholdSetValue3. These labels must be
                        ' written before the next loop, which reads their text back as the centre
                        ' of each tolerance band.
                        For iTemp4 = 0 To 8
                            Select Case iTemp4
                                Case 0, 2, 4, 6, 8
                                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdSetValue" & CInt(iTemp4 / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(iTemp4).ToString("0.00") & "V"
                                Case 1, 3, 5, 7
                                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdSetValue" & CInt((iTemp4 - 1) / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(iTemp4).ToString("0.00") & "V"
                            End Select
                        Next

                        ' Each measured threshold is coloured against a band built from its
                        ' set-value label and the field tolerance text box.
                        ' CalcToleranceBandOfAccuracy with False supplies the maximum argument and
                        ' with True the minimum, since the colour check takes the maximum before
                        ' the minimum. The fifth module again has only a positive value.
                        For iTemp4 = 0 To 4
                            If iTemp4 < 4 Then
                                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasNegThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text = strctComparatorModule(iTemp4).dNegAdjustedThresholdValue.ToString("0.00") & "V"
                                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasNegThresholdValue" & (iTemp4 + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(iTemp4).dNegAdjustedThresholdValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdSetValue" & (iTemp4 + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdSetValue" & (iTemp4 + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                            End If

                            CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text = strctComparatorModule(iTemp4).dPosAdjustedThresholdValue.ToString("0.00") & "V"
                            CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & (iTemp4 + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(iTemp4).dPosAdjustedThresholdValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdSetValue" & (iTemp4 + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdSetValue" & (iTemp4 + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                        Next
                    End If

                    'Writing the data also into the interlocklist:
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        ' Uses the same index mapping as the set-value labels, in reverse.
                        ' Interlock index 4 takes array entry 2's positive measured threshold, and
                        ' index 3 takes entry 1's negative one. Indexes above 8 match no Case and
                        ' are left unchanged.
                        For iTemp4 = 0 To ciNumberOfModuleInterlocks - 1
                            Select Case iTemp4
                                Case 0, 2, 4, 6, 8
                                    Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iTemp4, strctComparatorModule(CInt(iTemp4 / 2)).dPosAdjustedThresholdValue)
                                Case 1, 3, 5, 7
                                    Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iTemp4, strctComparatorModule(CInt((iTemp4 - 1) / 2)).dNegAdjustedThresholdValue)
                            End Select
                        Next

                        'An extended interlock list needs to be refreshed entirely
                        Call InterlocklistControl.RefreshInterlockList()
                    End If
#End Region
#Region "### FSP052 - Get_Comparator_Values ###"
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    ' Unlike FSP051, this branch stores the measured values in
                    ' strctComparatorModule only while environment live view is checked. With live
                    ' view off, those fields keep their last values.
                    If chk_EnvironmentLiveView.Checked Then
                        For iTemp4 = 0 To 4
                            ' The filtered value is at i*8 and the direct value at i*8+4, both
                            ' signed 16-bit with the 11/32768 scale. For the first four modules,
                            ' the colour limits are the measured threshold labels filled by
                            ' FSP051, positive as maximum and negative as minimum, so the colours
                            ' follow the last FSP051 reply shown. The fifth module has no negative
                            ' threshold and uses the fixed minimum -11.0 instead.
                            dTempVar = System.Convert.ToInt16(e.sData.Substring((iTemp4 * 8), 4), 16) * 0.000335693359375
                            CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleFilterMeasValue" & (iTemp4 + 1).ToString("0")), Label).Text = dTempVar.ToString("0.00") & "V"
                            strctComparatorModule(iTemp4).dFilteredMeasuredValue = dTempVar
                            If iTemp4 < 4 Then
                                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleFilterMeasValue" & (iTemp4 + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempVar, mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasNegThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text), cColorLightCoral, cColorLightGreen)
                            Else
                                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleFilterMeasValue" & (iTemp4 + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempVar, mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text), -11.0, cColorLightCoral, cColorLightGreen)
                            End If

                            ' The direct value goes through the same steps as the filtered one,
                            ' reading its field four characters later and writing the DirectMeas
                            ' label.
                            dTempVar = System.Convert.ToInt16(e.sData.Substring(((iTemp4 * 8) + 4), 4), 16) * 0.000335693359375
                            CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleDirectMeasValue" & (iTemp4 + 1).ToString("0")), Label).Text = dTempVar.ToString("0.00") & "V"
                            strctComparatorModule(iTemp4).dDirectMeasuredValue = dTempVar
                            If iTemp4 < 4 Then
                                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleDirectMeasValue" & (iTemp4 + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempVar, mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasNegThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text), cColorLightCoral, cColorLightGreen)
                            Else
                                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleDirectMeasValue" & (iTemp4 + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempVar, mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & (iTemp4 + 1).ToString("0")), Label).Text), -11.0, cColorLightCoral, cColorLightGreen)
                            End If
                        Next
                    End If
#End Region
#Region "### FSP069 - Get_Mux_Values_for_Balance_Controllers ###"
                Case mod_Convert_FSPStringIntoInteger("FSP069_MuxBalanceCtrl")
                    ' Each field is 6 hex digits, a 24-bit value. Appending "00" places it in the
                    ' upper 24 bits of a 32-bit integer, so its top bit becomes the Int32 sign
                    ' bit: "800000" & "00" parses as -2147483648 and "400000" & "00" as
                    ' 1073741824. The fields arrive with mux 2_2 first and 1_1 last.
                    MuxControlBalanceCtrl_2_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    MuxControlBalanceCtrl_2_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    MuxControlBalanceCtrl_1_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    MuxControlBalanceCtrl_1_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))

                    ' The values are stored in the controls on every reply; only the redraw
                    ' through chk_ExpandControl_DoWork waits for controller live view.
                    If chk_ControllerLiveView.Checked Then
                        MuxControlBalanceCtrl_2_2.chk_ExpandControl_DoWork()
                        MuxControlBalanceCtrl_2_1.chk_ExpandControl_DoWork()
                        MuxControlBalanceCtrl_1_2.chk_ExpandControl_DoWork()
                        MuxControlBalanceCtrl_1_1.chk_ExpandControl_DoWork()
                    End If
#End Region
#Region "### FSP079 - Get_Controller_1_Values ###"
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                    PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                    dBalanceAdderXOut(1) = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                    dBalanceAdderXOut(0) = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))

                    If chk_ControllerLiveView.Checked Then
                        PiControllerControl1.chk_ExpandControl_DoWork()
                        DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                        lbl_balanceAdder2_out.Text = dBalanceAdderXOut(1).ToString("0.00") & "V"
                        lbl_balanceAdder1_out.Text = dBalanceAdderXOut(0).ToString("0.00") & "V"
                    End If
#End Region
#Region "### FSP089 - Get_Controller_Adder_Values ###"
                Case mod_Convert_FSPStringIntoInteger("FSP089_Adders_Values")
                    ' The fields are grouped per adder, and the assignments here are not in field
                    ' order. Characters 0 to 5 are adder 2's sum, followed by its muxes 2_2 and
                    ' 2_1 at 6 and 12. Characters 18 to 23 are adder 1's sum, followed by muxes
                    ' 1_2 and 1_1 at 24 and 30.
                    dAdderXSumOut(1) = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    dAdderXSumOut(0) = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                    MuxControlAdder2_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    MuxControlAdder2_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    MuxControlAdder1_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                    MuxControlAdder1_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))

                    If chk_ControllerLiveView.Checked Then
                        lbl_Adder2SumOut.Text = dAdderXSumOut(1).ToString("0.00") & "V"
                        MuxControlAdder2_2.chk_ExpandControl_DoWork()
                        MuxControlAdder2_1.chk_ExpandControl_DoWork()
                        lbl_Adder1SumOut.Text = dAdderXSumOut(0).ToString("0.00") & "V"
                        MuxControlAdder1_2.chk_ExpandControl_DoWork()
                        MuxControlAdder1_1.chk_ExpandControl_DoWork()
                    End If
#End Region
#Region "### FSP096 - For each of the four SPI hubs until to six module types connected to it readout the ID together with the assembly and version information ###"
                Case mod_Convert_FSPStringIntoInteger("FSP096_ExtSPI_ID")
                    ' The bit with value 64 in the MDS reading flags gates this branch, as it does
                    ' FSP106.
                    If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then
                        For iTemp12 = 1 To 4
                            ' Hub pages are found by the keys tabpg_SPIHubCH1 to 4, and the combos
                            ' are looked up in that page's own Controls collection, so they must
                            ' sit directly on it.
                            iTemp13 = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iTemp12.ToString)
                            'In each MDS response function 4 different modules with their ID, assembly and version information are returned
                            sDataString = e.sData.Substring(((4 - iTemp12) * 12), 12)
                            iTemp1 = System.Convert.ToInt32(sDataString.Substring(0, 2), 16)
                            iTemp2 = System.Convert.ToInt32(sDataString.Substring(2, 2), 16)
                            ' Only channels marked available by the last FSP106 reply are updated.
                            ' The ID combo is set one entry past the ID, so ID 0 selects entry 1
                            ' and ID 3 entry 4, while the version selects its entry directly. A
                            ' value beyond a combo's item count makes SelectedIndex throw an
                            ' ArgumentOutOfRangeException.
                            If bArraySPIModuleAvailable(iTemp12 - 1) Then
                                CType(tabctl_FunctionalityCollection.TabPages(iTemp13).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & iTemp12.ToString("0")), ComboBox).SelectedIndex = (iTemp1 + 1)
                                CType(tabctl_FunctionalityCollection.TabPages(iTemp13).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & iTemp12.ToString("0")), ComboBox).BackColor = cColorBackUnchanged
                                CType(tabctl_FunctionalityCollection.TabPages(iTemp13).Controls.Item("cbo_ModuleVersion_SPI_CH" & iTemp12.ToString("0")), ComboBox).SelectedIndex = iTemp2
                                CType(tabctl_FunctionalityCollection.TabPages(iTemp13).Controls.Item("cbo_ModuleVersion_SPI_CH" & iTemp12.ToString("0")), ComboBox).BackColor = cColorBackUnchanged
                            End If
                        Next
                    End If
#End Region
#Region "### FSP100 - Readout of four DINs accomplished by using the error counter number ###"
                Case mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us")
                    'First capture and refresh the module's own water flow values
                    ReDim adTempArray(5)
                    For iTemp13 = 0 To 1
                        ' The module's own fields are at characters 20 to 23 for meter 1 and 16 to
                        ' 19 for meter 2. They are read as 64-bit, so "FFFF" is 65535 rather than
                        ' -1. Each raw value is converted by the WaterMeasurementControl with the
                        ' same number on the water flow page.
                        sDataString = e.sData.Substring((((1 - iTemp13) * 4) + 16), 4)
                        lValue = System.Convert.ToInt64(sDataString, 16)
                        adTempArray(iTemp13) = CType(Me.tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & (iTemp13 + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(lValue)
                        If chk_WaterFlowLiveView.Checked Then
                            CType(Me.tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & (iTemp13 + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pdValueToBeShownInLiveView = adTempArray(iTemp13)
                            CType(Me.tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & (iTemp13 + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).chk_ExpandControl_DoWork()
                        End If
                    Next

                    'Now capture the water flow values from the hub modules

                    'First look for the tab page installed during initialization:
                    For iTemp13 = 1 To 2
                        iTemp14 = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iTemp13.ToString)

                        ' OfType yields only extension modules placed directly on the hub page,
                        ' not ones nested inside other containers.
                        For Each oSPIHubAvailableModule In tabctl_FunctionalityCollection.TabPages(iTemp14).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                            If TypeOf oSPIHubAvailableModule Is uc_SPI_IO_Extension_Module_00_00 Then
                                For iTemp15 = 0 To 1
                                    ' The offset is 12 - (c*4*(c-1) + m*4). Channel 1 gives
                                    ' characters 12 and 8 for meters 1 and 2, and channel 2 gives
                                    ' 4 and 0, filling array entries 2 to 5. If a hub page holds
                                    ' more than one such module, each later one overwrites the
                                    ' same two entries; if it holds none, they stay 0.
                                    iTemp16 = 12 - ((iTemp13 * 4 * (iTemp13 - 1)) + (iTemp15 * 4))
                                    sDataString = e.sData.Substring(iTemp16, 4)
                                    lValue = System.Convert.ToInt64(sDataString, 16)
                                    adTempArray((iTemp13 * 2) + iTemp15) = CType(oSPIHubAvailableModule.Controls.Item("WaterMeasurementControl" & (iTemp15 + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(lValue)
                                Next
                            End If
                        Next
                    Next

                    'Writing the data also into the interlocklist:
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        iTemp18 = 0
                        ' Array entries 0 to 5 go in order to interlock indexes 28, 29, 36, 37, 38
                        ' and 39. The module's own meters land on 28 and 29, and the hub meters on
                        ' 36 to 39. An index at or above ciNumberOfModuleInterlocks is never
                        ' reached.
                        For iTemp17 = 0 To ciNumberOfModuleInterlocks - 1
                            Select Case iTemp17
                                Case 28, 29, 36, 37, 38, 39
                                    Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iTemp17, adTempArray(iTemp18))
                                    iTemp18 = iTemp18 + 1
                            End Select
                        Next

                        'An extended interlock list needs to be refreshed entirely
                        Call InterlocklistControl.RefreshInterlockList()
                    End If
#End Region
#Region "### FSP101 - For each of the MXH001 and ADUCM360 hub modules setup the minimum and maximum water flow time limits ###"
                Case mod_Convert_FSPStringIntoInteger("FSP101_WaterFlow_ValidTimeConfig")
                    ' Working copy of the reply, edited by each eligible ADC module's channel case
                    ' before it is written back.
                    sDataStringFSP101 = e.sData
                    For Each oUserControl As UserControl In uc_SPI_IO_Hub_AdministrationListAboutConnectedModules
                        If TypeOf oUserControl Is uc_SPI_ADC_Module_03_00 Then
                            Dim uc_ADCHub_03_00 = New uc_SPI_ADC_Module_03_00
                            uc_ADCHub_03_00 = CType(oUserControl, uc_SPI_ADC_Module_03_00)

                            ' The flag makes the write-back happen once per ADC module; later
                            ' FSP101 replies skip modules already sent.
                            If uc_ADCHub_03_00.bFSP101InitializationDone = False Then
                                ' The channel number comes from the last character of the
                                ' control's Name, which must be a digit or CInt throws. Channel 2
                                ' zeroes the first 8 characters and keeps 8 to 23. Channel 1
                                ' zeroes characters 8 to 15 and keeps 0 to 7 and 16 to 23. Both
                                ' results are 24 characters long, so the reply must hold at least
                                ' 24.
                                iTemp18 = CInt(mod_Functions_StringRight(uc_ADCHub_03_00.Name, 1))
                                Select Case iTemp18
                                    Case 2
                                        sDataStringFSP101 = "00000000" & sDataStringFSP101.Substring(8, 16)
                                    Case 1
                                        sDataStringFSP101 = sDataStringFSP101.Substring(0, 8) & "00000000" & sDataStringFSP101.Substring(16, 8)
                                End Select

                                'To be exclusivly executed for both SPI hubs (channels 1 and 2) only into the relevant ADC modules:
                                If iTemp18 > 0 And iTemp18 < 3 Then
                                    ' Queues a write of the edited string under the FSP name
                                    ' FSP101_WaterFlow_Thresholds, addressed to this form's USI
                                    ' and module. Digits other than 1 and 2 neither send nor set
                                    ' the flag, so such a module is checked again on every FSP101
                                    ' reply.
                                    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", sDataStringFSP101)
                                    uc_ADCHub_03_00.bFSP101InitializationDone = True
                                End If
                            End If
                        End If
                    Next
#End Region
#Region "### FSP106 - Readback status together with Module ID errors of for each SPI Hub Channel available module ###"
                Case mod_Convert_FSPStringIntoInteger("FSP106_ExtSPI_Status")
                    If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then
                        'The bits in the status word used here have the following meaning:
                        'bit-8:    hub 1 channel 1 no connection
                        'bit-9:    hub 1 channel 2 no connection
                        'bit-10:    hub 1 channel 3 no connection
                        'bit-11:    hub 1 channel 4 no connection
                        'bit-16:    both SPI hub at least one off
                        uiTempLong = System.Convert.ToUInt64(e.sData, 16)
                        ' Records whether any channel reported a connected module, to decide after
                        ' the loop whether the ID query is needed.
                        bTempBoolean = False
                        ' When bit 16 is set, the Else branch labels all four channels as having
                        ' no hub and leaves bArraySPIModuleAvailable unchanged. Otherwise, bit 7 +
                        ' k tells whether channel k is empty; channel 3, for example, tests bit
                        ' 10.
                        If Not mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, 16) Then
                            For iTemp1 = 1 To 4
                                iTemp2 = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iTemp1.ToString)
                                If mod_Functions_CheckIfSpecificBitIsSet(uiTempLong, (iTemp1 + 7)) Then
                                    'No module connected to this SPI hub channel
                                    CType(tabctl_FunctionalityCollection.TabPages(iTemp2).Controls.Item("lbl_ConnectionStatus_SPI_CH" & iTemp1.ToString("0")), Label).Text = "No connection status available"
                                    CType(tabctl_FunctionalityCollection.TabPages(iTemp2).Controls.Item("lbl_ConnectionStatus_SPI_CH" & iTemp1.ToString("0")), Label).BackColor = cColorLightCoral
                                    ' This availability array is what FSP096 checks before filling
                                    ' a channel's combos.
                                    bArraySPIModuleAvailable(iTemp1 - 1) = False
                                Else
                                    'A module is connected to this SPI hub channel but no ID available
                                    CType(tabctl_FunctionalityCollection.TabPages(iTemp2).Controls.Item("lbl_ConnectionStatus_SPI_CH" & iTemp1.ToString("0")), Label).Text = "An unidentifiable module is connected to this SPI hub channel"
                                    CType(tabctl_FunctionalityCollection.TabPages(iTemp2).Controls.Item("lbl_ConnectionStatus_SPI_CH" & iTemp1.ToString("0")), Label).BackColor = cColorLightYellow
                                    bArraySPIModuleAvailable(iTemp1 - 1) = True
                                    bTempBoolean = True
                                End If
                            Next
                            ' If at least one channel holds a module, the IDs are requested with
                            ' an empty RD for FSP096. The request is suppressed while a file is
                            ' being loaded.
                            If bTempBoolean Then
                                If Not ProjectWideVariables.bCurrentlyLoadingFile Then
                                    Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_ExtSPI_ID", "")
                                End If
                            End If
                        Else
                            For iTemp1 = 1 To 4
                                iTemp2 = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iTemp1.ToString)
                                CType(tabctl_FunctionalityCollection.TabPages(iTemp2).Controls.Item("lbl_ConnectionStatus_SPI_CH" & iTemp1.ToString("0")), Label).Text = "No SPI Hub available"
                                CType(tabctl_FunctionalityCollection.TabPages(iTemp2).Controls.Item("lbl_ConnectionStatus_SPI_CH" & iTemp1.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
                            Next
                        End If
                    End If
#End Region
#Region "### FSP123 - Capture OnBoard_ADC Value Averaged & Scaled ###"
                Case mod_Convert_FSPStringIntoInteger("FSP123_ICM_OnBoard_ADC_ScaledValues")
                    If chk_EnvironmentLiveView.Checked Then
                        ' IndexOfKey returns -1 when no page has that name, and indexing TabPages
                        ' with -1 throws, so the environment page must exist for this branch.
                        iTemp18 = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                        For iTemp2 = 0 To 3
                            ' Four signed 16-bit fields with the 11/32768 scale. Field i fills
                            ' label 4 - i, so the first four characters go to channel 4's label
                            ' and the last four to channel 1's.
                            dTempVar = System.Convert.ToInt16(e.sData.Substring((iTemp2 * 4), 4), 16) * 0.000335693359375
                            sTempString = dTempVar.ToString("0.00") & "V"
                            CType(tabctl_FunctionalityCollection.TabPages(iTemp18).Controls.Item("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & (4 - iTemp2).ToString("0")), Label).Text = sTempString
                        Next
                    End If
#End Region
#Region "### FSP124 - Capture OnBoard_ADC User Offset ###"
                Case mod_Convert_FSPStringIntoInteger("FSP124_OnBoard_ADCUserOffset")
                    iTemp18 = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                    For iTemp2 = 1 To 4
                        ' Fields are read from the end: channel n uses characters 12 - (n-1)*4,
                        ' giving 12, 8, 4 and 0 for channels 1 to 4. ToInt16 makes the offset
                        ' signed, so "FFFF" is -1 and shows as -0.0003 after the 11/32768 scale.
                        lValue = Convert.ToInt16(e.sData.Substring((12 - ((iTemp2 - 1) * 4)), 4), 16)
                        dTempVar = CDbl(lValue)
                        dValue = dTempVar * 0.000335693359375
                        CType(tabctl_FunctionalityCollection.TabPages(iTemp18).Controls.Item("tbo_OnBoardADC_UserOffsetCH" & iTemp2.ToString("0")), TextBox).Text = dValue.ToString("0.0000")
                    Next
#End Region
#Region "### FSP125 - Capture OnBoard_ADC User Gain ###"
                Case mod_Convert_FSPStringIntoInteger("FSP125_OnBoard_ADCUserGain")
                    iTemp18 = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                    For iTemp2 = 1 To 4
                        ' Same field order as FSP124, but ToInt64 reads the field unsigned. The
                        ' gain is the raw value over 2^14 = 16384, so "4000" shows 1.0000 and
                        ' "8000" shows 2.0000.
                        lValue = System.Convert.ToInt64(e.sData.Substring((12 - ((iTemp2 - 1) * 4)), 4), 16)
                        dTempVar = CDbl(lValue)
                        dValue = dTempVar / 2 ^ 14
                        CType(tabctl_FunctionalityCollection.TabPages(iTemp18).Controls.Item("tbo_OnBoardADC_UserGainCH" & iTemp2.ToString("0")), TextBox).Text = dValue.ToString("0.0000")
                    Next
#End Region
            End Select
        End If

        ' Called after every event, whether or not it was addressed to this module or matched a
        ' branch.
        Call DataLogger_Fill()

    End Sub
#End Region
End Class
End Namespace
