' Decodes hexadecimal replies from one module into label texts and colors, stored readings and
' interlock list entries for this test facility form. EvaluateResponseOfReadFSPxx_Event takes each
' reply and ignores replies from other USI and module numbers. For the rest it dispatches on the
' reply's FSP number to a block that cuts e.sData into fixed-width hex fields. Several blocks keep
' their results in form-level fields such as strctComparatorModule and dExtTempSensor, and the
' data logger refresh at the end reads those back, so logged values are whatever the latest
' decoded replies left there. Some replies start further traffic: an FSP106 status reply can queue
' a read of FSP096, and FSP101 queues a threshold write.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Events

Namespace Power_Config_Advanced
Partial Friend Class frm_NC_TestFacility_7_1
    Inherits Form

    ''' <summary>
    ''' Handles one reply event. The If filter guards only the FSP decoding; the data logger loop
    ''' after it runs for every event, including replies from other modules. Each Case compares the
    ''' reply number against mod_Convert_FSPStringIntoInteger of an FSP name, so a new reply type
    ''' needs a Case with its exact name string. Offsets below are character positions in e.sData,
    ''' two hex characters per byte. A reply shorter than a block expects makes Substring throw
    ''' ArgumentOutOfRangeException, and non-hex text makes Convert throw FormatException; neither
    ''' is caught in this method.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)


        Dim liSelectedFSP As Integer
        Dim uiTempValue1 As ULong
        Dim uiTempValue2 As ULong
        Dim uiTempValue3 As ULong
        Dim lValueToConvert As ULong
        Dim liLoopIndex As Integer
        Dim liInitialString_16Bit As Integer
        Dim liThresholdValueAdjusted As Integer
        Dim ldCalculatedThresholdValue As Double
        Dim ldConfiguredThresholdValue As Double
        Dim liDataLoggerLoopIndex As Integer
        Dim ldAveragedValue As Double
        Dim liMemoryAdressMSB As Integer
        Dim aldFlowValueInLiter() As Double
        Dim lsMessageBody As String
        Dim lTempSignedValue As Long
        Dim liModuleLoopIndex As Integer
        Dim liSPIHubLoopIndex As Integer
        Dim liCrumbSelectedModuleTestAs As Integer
        Dim liCrumbSelectedModuleVersionAs As Integer
        Dim lsModuleIDDefinition As String
        Dim liIndexOfCurrentSPIHubDetailTabPage As Integer
        Dim liFlowSlotIndex As Integer
        Dim loSPI_ADC_Module_03_00 As uc_SPI_ADC_Module_03_00
        Dim liModulePosnr As Integer
        Dim lbTempBoolean As Boolean
        Dim luiTempMemory As ULong
        Dim ldTempAdditionalMultiplier As Double

        ' strctModulePosition identifies the module this form serves; both the USI number and the
        ' module number must match for a reply to be decoded.
        If e.iUSINr = strctModulePosition.iUSINr And _
           e.iModuleNr = strctModulePosition.iModuleNr Then


            liSelectedFSP = e.iFSP

            Select Case liSelectedFSP

                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")

                    If chk_EnvironmentLiveView.Checked = True Then

                        ' The whole reply is parsed as one unsigned value, so more than 16 hex
                        ' digits overflow ULong and throw. ulFSP001_ModuleStatus keeps the raw
                        ' word only while the environment live view is checked, because the store
                        ' sits inside that check.
                        luiTempMemory = Convert.ToUInt64(e.sData, 16)
                        ulFSP001_ModuleStatus = luiTempMemory

                        ' Each status label follows one bit of the word: a set bit gives green
                        ' with the first text, a clear bit coral with the second. Bits 23, 22, 21,
                        ' 20, 11, 8, 5, 2 and 1 are tested, one per label.
                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 23) = True Then
                            lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 22) = True Then
                            lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                        Else
                            lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 21) = True Then
                            lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 20) = True Then
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 11) = True Then
                            lbl_CrowbarFiringSig.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_CrowbarFiringSig.Text = "Crowbar firing enabled"
                        Else
                            lbl_CrowbarFiringSig.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_CrowbarFiringSig.Text = "Crowbar firing disabled"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 8) = True Then
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If

                        ' Here too a set bit is the good state: bit 5 set shows the tripline as
                        ' OK.
                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 5) = True Then
                            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_NoInterlock.Text = "Tripline OK"
                        Else
                            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_NoInterlock.Text = "Tripline tripped"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 2) = True Then
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"

                        Else
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 1) = True Then
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If

                        ' The supply state is the value
                        ' mod_Functions_ExtractNibbleAndGetItsValueAsInteger returns for position
                        ' 16. States 3, 4 and 8 show yellow, 5 and 7 green, all other listed
                        ' states coral. Any value without its own case, such as 12 or 13, falls to
                        ' Case Else, which shows the same text as 0 apart from a lowercase r.
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(luiTempMemory, 16)

                            Case Is = 0
                                lbl_PowerSupplyStatus.Text = "No Status Readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 1
                                lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 2
                                lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 3
                                lbl_PowerSupplyStatus.Text = "Charging Capacitor Bank"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                            Case Is = 4
                                lbl_PowerSupplyStatus.Text = "Switching Unit On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                            Case Is = 5
                                lbl_PowerSupplyStatus.Text = "Unit is On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen

                            Case Is = 6
                                lbl_PowerSupplyStatus.Text = "Controller Locked"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 7
                                lbl_PowerSupplyStatus.Text = "Controller Enabled"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen

                            Case Is = 8
                                lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                            Case Is = 9
                                lbl_PowerSupplyStatus.Text = "Contr. disab. by Software"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 10
                                lbl_PowerSupplyStatus.Text = "Controller disab. Externally"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 11
                                lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 14
                                lbl_PowerSupplyStatus.Text = "Power On Reset"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Is = 15
                                lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            Case Else
                                lbl_PowerSupplyStatus.Text = "No Status readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        End Select

                    End If

                ' Interlock states for every interlock index, decoded without any live view check.
                ' The reply carries two 10-digit hex words, characters 0 to 9 and 10 to 19. For
                ' index i, bit i of the second word goes in as the second argument and bit i of
                ' the first word as the third. Example: with first word 0000000001 and second word
                ' 0000000000, only index 0 gets True in the third argument.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")

                    ' Ten hex digits are 40 bits, which fits a ULong; the loop then reads bits 0
                    ' to ciNumberOfModuleInterlocks - 1 of each word.
                    uiTempValue1 = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    uiTempValue2 = Convert.ToUInt64(e.sData.Substring(10, 10), 16)

                    For liLoopIndex = 0 To ciNumberOfModuleInterlocks - 1 Step 1

                        Call InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList( _
                                      liLoopIndex, _
                                      mod_Functions_CheckIfSpecificBitIsSet(uiTempValue2, liLoopIndex), _
                                      mod_Functions_CheckIfSpecificBitIsSet(uiTempValue1, liLoopIndex))

                    Next liLoopIndex

                    ' The list is redrawn once after all entries are written, not once per entry.
                    Call InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")

                    ' The whole reply is one bit mask: bit i says whether interlock i is armed by
                    ' hardware jumper. As in FSP004 there is no live view check, and the list is
                    ' redrawn once after the loop.
                    lValueToConvert = Convert.ToUInt64(e.sData, 16)

                    For liLoopIndex = 0 To ciNumberOfModuleInterlocks - 1 Step 1

                        Call InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList( _
                                     liLoopIndex, _
                                     mod_Functions_CheckIfSpecificBitIsSet(lValueToConvert, liLoopIndex))

                    Next liLoopIndex

                    Call InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")

                    If chk_EnvironmentLiveView.Checked = True Then
                        ' Serial numbers are fixed slices: characters 4 to 11 for the extension
                        ' module and 16 to 23 for the module itself; the characters in between are
                        ' not shown. The comparisons below are plain string equality with the
                        ' expected text boxes, so case and any surrounding spaces decide the
                        ' color.
                        lbl_ExtensionModuleReadSN.Text = e.sData.Substring(4, 8)
                        lbl_ReadSN.Text = e.sData.Substring(16, 8)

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

                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")

                    ' Three 10-digit hex masks at characters 0, 10 and 20. Bit i of the first
                    ' becomes the conditional enable flag of interlock i directly, while bits of
                    ' the second and third are inverted, so a set bit turns capture of the
                    ' memorized or pending interlock off.
                    uiTempValue1 = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    uiTempValue2 = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    uiTempValue3 = Convert.ToUInt64(e.sData.Substring(20, 10), 16)

                    ' For each index the control's entry is selected, loaded, changed in three
                    ' properties and copied back, so its other fields survive. piInterlockBitIndex
                    ' must be set before ReadInterlockDataFromInterlockList, and the three flags
                    ' before CopyInterlockIntoInterlockList, otherwise another or stale entry
                    ' would be written. Unlike FSP004 and FSP005, this block does not call
                    ' RefreshInterlockList.
                    For liLoopIndex = ciNumberOfModuleInterlocks - 1 To 0 Step -1

                        InterlocklistControl.piInterlockBitIndex = liLoopIndex
                        Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                        InterlocklistControl.pbInterlockConditionallyEnabled = mod_Functions_CheckIfSpecificBitIsSet(uiTempValue1, liLoopIndex)
                        InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(uiTempValue2, liLoopIndex)
                        InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(uiTempValue3, liLoopIndex)
                        Call InterlocklistControl.CopyInterlockIntoInterlockList()

                    Next liLoopIndex

                ' Supply voltages arrive as signed 16-bit fields of four hex characters each;
                ' characters 12 to 15 are skipped. Each count is multiplied by 0.00030517578125,
                ' and the two 12 V rails by a further 1.524. Example: 2000 hex is 8192 counts,
                ' giving 2.5 V; E000 hex becomes -8192 through Convert.ToInt16, giving -2.5 x
                ' 1.524 = -3.81 V on the negative rail. The fields are stored whatever the live
                ' view state, so the data logger always gets the latest reading.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")

                    ' Assignment of the actual analog power supply measurement values into variables
                    dModuleAnalogPowerPos2_75V = Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125
                    dModuleAnalogPowerNeg12_0V = Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125 * 1.524
                    dModuleAnalogPowerPos12_0V = Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125 * 1.524

                    ' Assignment of the actual digital power supply measurement values into variables
                    dModuleDigitalPowerPos5_0V = Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos3_3V = Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos2_5V = Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos1_2V = Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125

                    If chk_EnvironmentLiveView.Checked = True Then
                        'Refresh positive analog supply values within its label controls
                        lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        ' Each label shows two decimals. Its background is the result of
                        ' mod_Functions_CheckValueSetColor, which gets the reading, that rail's
                        ' maximum and minimum constants, and the coral and green colors.
                        lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, _
                                                        cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        'Refresh negative analog supply values within its label controls
                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, _
                                                        cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, _
                                                        cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        'Refresh digital supply values within its label controls
                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, _
                                                        cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, _
                                                        cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, _
                                                        cMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, _
                                                        cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    End If

                ' Comparator thresholds, handled when either the environment live view or the
                ' interlock list's own live view is checked. Three passes must run in this order:
                ' set values are written into labels first; measured thresholds are then colored
                ' against tolerance bands computed from those labels; finally the measured values
                ' are copied into the interlock list.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")

                    If chk_EnvironmentLiveView.Checked = True Or _
                       InterlocklistControl.pbchk_LiveView_Checked = True Then

                        ' Interlock list indices 0 to 8 hold the comparator set values: even
                        ' indices are the positive thresholds of channels 1 to 5, odd ones the
                        ' negative thresholds of channels 1 to 4. Example: index 8 gives 8 / 2 + 1
                        ' = 5 and fills lbl_ComparatorModulePosThresholdSetValue5; index 7 gives
                        ' (7 - 1) / 2 + 1 = 4 and fills negative label 4. The / operator yields a
                        ' Double, hence CInt.
                        For liLoopIndex = 0 To 8 Step 1

                            Select Case liLoopIndex

                                Case Is = 0, 2, 4, 6, 8

                                    ' Labels are found by name among the direct children of
                                    ' tabpg_EnvironmentData. A renamed label, or one moved into
                                    ' another container, makes the lookup return Nothing and the
                                    ' Text access throw NullReferenceException.
                                    DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & CInt(liLoopIndex / 2 + 1).ToString("0")), Label).Text = _
                                       InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(liLoopIndex).ToString("0.00") & "V"

                                Case Is = 1, 3, 5, 7

                                    DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & CInt((liLoopIndex - 1) / 2 + 1).ToString("0")), Label).Text = _
                                       InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(liLoopIndex).ToString("0.00") & "V"

                            End Select

                        Next liLoopIndex


                        ' Each channel takes eight hex characters: the negative threshold in the
                        ' first four and the positive one in the next four. Channel 5 (index 4)
                        ' has no negative threshold, so only its positive field is read. Example:
                        ' index 2 reads the negative value from characters 16 to 19. Counts scale
                        ' by 0.000335693359375, so 1000 hex (4096 counts) gives 1.375 V.
                        For liLoopIndex = 0 To 4 Step 1

                            If liLoopIndex < 4 Then

                                ldCalculatedThresholdValue = Convert.ToInt16(e.sData.Substring((liLoopIndex * 8), 4), 16) * 0.000335693359375
                                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text = _
                                                ldCalculatedThresholdValue.ToString("0.00") & "V"
                                ' The value is also kept in strctComparatorModule, which the third
                                ' pass and the data logger read.
                                strctComparatorModule(liLoopIndex).dNegAdjustedThresholdValue = ldCalculatedThresholdValue

                                ' The two color limits come from CalcToleranceBandOfAccuracy,
                                ' called once with False and once with True on the set value label
                                ' filled by the first pass and on the tolerance band text box, so
                                ' an edit of tbo_FieldToleranceBand takes effect at the next
                                ' reply.
                                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).BackColor = _
                                     mod_Functions_CheckValueSetColor(ldCalculatedThresholdValue, _
                                     mod_USIDecoder_SR_InjSepta_7_1.CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                                                 mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                                 False), _
                                     mod_USIDecoder_SR_InjSepta_7_1.CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                                                 mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                                 True), _
                                     ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            End If

                            ' The positive field is read for all five channels, four characters
                            ' after the channel's start: for index 4 that is (4 x 8) + 4 = 36,
                            ' characters 36 to 39.
                            ldCalculatedThresholdValue = Convert.ToInt16(e.sData.Substring((liLoopIndex * 8) + 4, 4), 16) * 0.000335693359375
                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text = _
                                        ldCalculatedThresholdValue.ToString("0.00") & "V"
                            strctComparatorModule(liLoopIndex).dPosAdjustedThresholdValue = ldCalculatedThresholdValue

                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).BackColor = _
                                 mod_Functions_CheckValueSetColor(ldCalculatedThresholdValue, _
                                 mod_USIDecoder_SR_InjSepta_7_1.CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                                             mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                             False), _
                                 mod_USIDecoder_SR_InjSepta_7_1.CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                                             mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), _
                                                             True), _
                                 ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Next liLoopIndex

                        ' Only indices 0 to 8 have a case; 9 to 39 pass through without a write.
                        ' Even index n writes the positive value of strctComparatorModule(n / 2),
                        ' odd index n the negative value of module (n - 1) / 2. Both quotients are
                        ' whole numbers, so the Double index converts exactly. Example: index 5
                        ' takes module 2's negative threshold.
                        For liThresholdValueAdjusted = 0 To 39 Step 1

                            Select Case liThresholdValueAdjusted

                                Case Is = 0, 2, 4, 6, 8

                                    Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList( _
                                                 liThresholdValueAdjusted, _
                                                 strctComparatorModule(liThresholdValueAdjusted / 2).dPosAdjustedThresholdValue)

                                Case Is = 1, 3, 5, 7

                                    Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList( _
                                                 liThresholdValueAdjusted, _
                                                 strctComparatorModule((liThresholdValueAdjusted - 1) / 2).dNegAdjustedThresholdValue)

                            End Select

                        Next liThresholdValueAdjusted

                        ' The list is redrawn once after the nine writes.
                        Call InterlocklistControl.RefreshInterlockList()

                    End If


                ' Comparator input measurements, decoded only while the environment live view is
                ' checked, so the filtered and direct values in strctComparatorModule, which the
                ' data logger reads, stop changing while it is off. Each of five channels has
                ' eight hex characters: the filtered value in the first four and the direct value
                ' in the next four, both scaled by 0.000335693359375.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")

                    If chk_EnvironmentLiveView.Checked Then

                        For liLoopIndex = 0 To 4

                            ldAveragedValue = Convert.ToInt16(e.sData.Substring((liLoopIndex * 8), 4), 16) * 0.000335693359375
                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & (liLoopIndex + 1).ToString("0")), Label).Text = ldAveragedValue.ToString("0.00") & "V"
                            strctComparatorModule(liLoopIndex).dFilteredMeasuredValue = ldAveragedValue

                            ' Channels 1 to 4 are colored against the measured positive and
                            ' negative threshold labels written by the last FSP051 reply; channel
                            ' 5 has no negative threshold, so -11.0 is passed as its second limit.
                            ' The limits are read back from label text, so they carry only the two
                            ' decimals shown there.
                            If liLoopIndex < 4 Then
                                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & (liLoopIndex + 1).ToString("0")), Label).BackColor = _
                                mod_Functions_CheckValueSetColor(ldAveragedValue, _
                                        mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                        mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Else
                                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & (liLoopIndex + 1).ToString("0")), Label).BackColor = _
                                mod_Functions_CheckValueSetColor(ldAveragedValue, _
                                        mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                        -11.0, _
                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            End If

                            ' The direct value lies four characters after the filtered one in the
                            ' same block and is checked against the same limits. Example: channel
                            ' 3 (index 2) reads the filtered value at characters 16 to 19 and the
                            ' direct value at 20 to 23.
                            ldAveragedValue = Convert.ToInt16(e.sData.Substring((liLoopIndex * 8) + 4, 4), 16) * 0.000335693359375
                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & (liLoopIndex + 1).ToString("0")), Label).Text = ldAveragedValue.ToString("0.00") & "V"
                            strctComparatorModule(liLoopIndex).dDirectMeasuredValue = ldAveragedValue

                            If liLoopIndex < 4 Then
                                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & (liLoopIndex + 1).ToString("0")), Label).BackColor = _
                                mod_Functions_CheckValueSetColor(ldAveragedValue, _
                                        mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                        mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Else
                                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & (liLoopIndex + 1).ToString("0")), Label).BackColor = _
                                mod_Functions_CheckValueSetColor(ldAveragedValue, _
                                        mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (liLoopIndex + 1).ToString("0")), Label).Text), _
                                        -11.0, _
                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            End If

                        Next liLoopIndex

                    End If

                ' Three temperatures, one byte each as two hex characters at positions 2, 4 and 6;
                ' characters 0 and 1 are skipped. Two hex digits through Convert.ToInt16 cannot go
                ' negative, so the range is 0 to 255; 2D gives 45. The values are stored always
                ' and shown with the 00 format only under live view.
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")

                    dEnvironmentTemperatureValue = Convert.ToInt16(e.sData.Substring(2, 2), 16)
                    dFPGATemperatureValue = Convert.ToInt16(e.sData.Substring(4, 2), 16)
                    dRegulatorTemperatureValue = Convert.ToInt16(e.sData.Substring(6, 2), 16)

                    If chk_EnvironmentLiveView.Checked = True Then
                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, _
                                                        dMaxEnvironmentTemperatureValue, dMinEnvironmentTemperatureValue, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_FPGATemperatureValue.Text = dFPGATemperatureValue.ToString("00") & "°C"
                        lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dFPGATemperatureValue, _
                                                        dMaxFPGATemperatureValue, dMinFPGATemperatureValue, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_RegulatorTemperatureValue.Text = dRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dRegulatorTemperatureValue, _
                                                        dMaxRegulatorTemperatureValue, dMinRegulatorTemperatureValue, _
                                                        ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP054_ModuleTemperaturesComparationThresholds")

                    ' The common handlers are detached while the three text boxes are filled and
                    ' attached again afterwards, so the handlers registered through _handler do
                    ' not react to these writes. Any further programmatic change to these boxes
                    ' belongs between the two calls.
                    mod_Functions_RemoveCommonHandlers(Me, _handler)
                    ' Thresholds are one byte each at characters 0, 2 and 4, so they run from 0 to
                    ' 255; 3C gives 60 and shows as 60°C. The write button and the check box below
                    ' are enabled once a threshold reply has been shown.
                    ldConfiguredThresholdValue = Convert.ToInt16(e.sData.Substring(0, 2), 16)
                    tbo_EnvironmentTemperatureValueThreshold.Text = ldConfiguredThresholdValue.ToString("00") & "°C"
                    ldConfiguredThresholdValue = Convert.ToInt16(e.sData.Substring(2, 2), 16)
                    tbo_FPGATemperatureValueThreshold.Text = ldConfiguredThresholdValue.ToString("00") & "°C"
                    ldConfiguredThresholdValue = Convert.ToInt16(e.sData.Substring(4, 2), 16)
                    tbo_RegulatorTemperatureValueThreshold.Text = ldConfiguredThresholdValue.ToString("00") & "°C"
                    mod_Functions_AddCommonHandlers(Me, _handler)
                    btn_WriteTemperatureThresholds.Enabled = True
                    chk_AddTemperatureThresholdsToParameters.Enabled = True

                    Exit Select

                ' Four external sensor temperatures, four hex characters each from character 2,
                ' stored in reverse: characters 2 to 5 go to sensor index 3, characters 14 to 17
                ' to index 0. Each signed count is multiplied by 0.007781982421875, so 0C80 hex
                ' (3200 counts) gives 24.90234375, shown as 24.9°C. The array is filled always,
                ' the labels only under live view.
                Case mod_Convert_FSPStringIntoInteger("FSP066_ADT7410Temperatures")

                    'Assignment of the actual External Sensor Temperatures into variables
                    dExtTempSensor(3) = Convert.ToInt16(e.sData.Substring(2, 4), 16) * 0.007781982421875
                    dExtTempSensor(2) = Convert.ToInt16(e.sData.Substring(6, 4), 16) * 0.007781982421875
                    dExtTempSensor(1) = Convert.ToInt16(e.sData.Substring(10, 4), 16) * 0.007781982421875
                    dExtTempSensor(0) = Convert.ToInt16(e.sData.Substring(14, 4), 16) * 0.007781982421875

                    'Refresh actual External Sensor Temperatureinto its label controls
                    If chk_EnvironmentLiveView.Checked = True Then

                        lbl_ExtTempSensor_D.Text = dExtTempSensor(3).ToString("0.0") & "°C"
                        lbl_ExtTempSensor_C.Text = dExtTempSensor(2).ToString("0.0") & "°C"
                        lbl_ExtTempSensor_B.Text = dExtTempSensor(1).ToString("0.0") & "°C"
                        lbl_ExtTempSensor_A.Text = dExtTempSensor(0).ToString("0.0") & "°C"

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")

                    If chk_ControllerLiveView.Checked = True Then

                        ' Controller 1 output values
                        liInitialString_16Bit = 0
                        ' Appending 00 places the 24-bit field in the upper three bytes of a
                        ' 32-bit value, so Convert.ToInt32 takes its top bit as the sign: 800000
                        ' becomes 80000000 hex, Int32.MinValue, and 7FFFFF becomes 7FFFFF00 hex.
                        ' mod_Convert_IntegerToDouble32BitScale turns that 32-bit value into the
                        ' double that is stored.
                        PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        ' chk_ExpandControl_DoWork runs only after all three outputs of the
                        ' control have been set; each control below likewise gets its value before
                        ' its DoWork call.
                        PiControllerControl1.chk_ExpandControl_DoWork()

                        ' Difference Multiplier for Controller 1
                        DifferenceMultiplierControlC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        DifferenceMultiplierControlC1.chk_ExpandControl_DoWork()

                        MuxControlActualValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        MuxControlActualValueC1.chk_ExpandControl_DoWork()

                        ' Setvalue within the Mux for Controller 1
                        MuxControlSetValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        MuxControlSetValueC1.chk_ExpandControl_DoWork()

                    End If

                ' Same layout and live view check as FSP079, feeding the controller 2 controls
                ' from characters 0, 6, 12, 18, 24 and 30.
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")

                    If chk_ControllerLiveView.Checked = True Then


                        ' Controller 2 output values
                        liInitialString_16Bit = 0
                        PiControllerControl2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        PiControllerControl2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        PiControllerControl2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        PiControllerControl2.chk_ExpandControl_DoWork()

                        ' Difference Multiplier for Controller 2
                        DifferenceMultiplierControlC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        DifferenceMultiplierControlC2.chk_ExpandControl_DoWork()

                        MuxControlActualValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        MuxControlActualValueC2.chk_ExpandControl_DoWork()

                        ' Setvalue within the Mux for Controller 2
                        MuxControlSetValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                        liInitialString_16Bit += 6
                        MuxControlSetValueC2.chk_ExpandControl_DoWork()

                    End If

                ' Module identifications of the four SPI hub channels, handled only while bit
                ' value 64 of iStatusFlags_ReadingMDS is set. Each channel has a 12-character
                ' block at (4 - channel) x 12, so channel 4 is at characters 0 to 11 and channel 1
                ' at 36 to 47. The first two hex characters of a block select the module type, the
                ' next two the version.
                Case mod_Convert_FSPStringIntoInteger("FSP096_ExtSPI_ID")

                    If CBool(ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = True Then

                        For liLoopIndex = 1 To 4 Step 1

                            ' IndexOfKey returns -1 when no tab page has that key, and
                            ' TabPages.Item(-1) then throws ArgumentOutOfRangeException, so the
                            ' four tabpg_SPIHubCH pages must keep these names.
                            liIndexOfCurrentSPIHubDetailTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & liLoopIndex.ToString)
                            lsModuleIDDefinition = e.sData.Substring((4 - liLoopIndex) * 12, 12)
                            liCrumbSelectedModuleTestAs = Convert.ToInt32(lsModuleIDDefinition.Substring(0, 2), 16)
                            liCrumbSelectedModuleVersionAs = Convert.ToInt32(lsModuleIDDefinition.Substring(2, 2), 16)

                            ' Only channels that the last FSP106 reply marked available are
                            ' updated; the others keep their selection. The module type is offset
                            ' by one in its combo box, so type 03 selects index 4, while the
                            ' version byte is used as the index directly. A value beyond the item
                            ' count makes SelectedIndex throw ArgumentOutOfRangeException. Both
                            ' combo boxes get the cColorBackUnchanged background.
                            If bArraySPIModuleAvailable(liLoopIndex - 1) = True Then
                                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" & liLoopIndex.ToString("0")), ComboBox).SelectedIndex = liCrumbSelectedModuleTestAs + 1
                                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" & liLoopIndex.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("cbo_ModuleVersion_SPI_CH" & liLoopIndex.ToString("0")), ComboBox).SelectedIndex = liCrumbSelectedModuleVersionAs
                                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("cbo_ModuleVersion_SPI_CH" & liLoopIndex.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                            End If

                        Next liLoopIndex

                    End If

                ' Ud correction values of three controllers, each a 24-bit field converted like
                ' the controller values above, in reverse order: controller 3 at characters 0 to
                ' 5, controller 1 at 12 to 17. Decoded only under controller live view.
                Case mod_Convert_FSPStringIntoInteger("FSP099_UdCorrection_Cx_ControlValues")

                    If chk_ControllerLiveView.Checked = True Then


                        UdCorrectionControlC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(0, 6) & "00"), 16))
                        UdCorrectionControlC3.chk_ExpandControl_DoWork()

                        UdCorrectionControlC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(6, 6) & "00"), 16))
                        UdCorrectionControlC2.chk_ExpandControl_DoWork()

                        UdCorrectionControlC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(12, 6) & "00"), 16))
                        UdCorrectionControlC1.chk_ExpandControl_DoWork()

                    End If

                ' Six water flow slots: two local meters on the water flow page and two on each of
                ' SPI hub channels 1 and 2. ReDim creates entries 0 to 5, all 0.0, so a slot whose
                ' control is not found still holds 0.0 when it is written into the interlock list.
                Case mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us")

                    ReDim aldFlowValueInLiter(5)

                    For liLoopIndex = 0 To 1

                        ' Local meters: (1 - i) x 4 + 16 puts meter 1 (i = 0) at characters 20 to
                        ' 23 and meter 2 at 16 to 19. Convert.ToInt64 of four hex characters is
                        ' never negative, so the count runs from 0 to 65535 before
                        ' f_dCalcFlowValueInLiters converts it.
                        lsMessageBody = e.sData.Substring((1 - liLoopIndex) * 4 + 16, 4)
                        lTempSignedValue = Convert.ToInt64(lsMessageBody, 16)

                        ' Calculation of the flow value corresponding to the actual SPI response message 
                        ' from the A-ENV, since the MCU output is pulses per second and not liter per minute
                        aldFlowValueInLiter(liLoopIndex) = DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & (liLoopIndex + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(lTempSignedValue)

                        ' Refresh the value displayed within the appropriate control
                        If chk_WaterFlowLiveView.Checked = True Then
                            ' The flow value is always computed, because the interlock list below
                            ' needs it, but it reaches the control only under the water flow live
                            ' view. The data logger reads pdValueToBeShownInLiveView, so it keeps
                            ' the last shown value while that view is off.
                            DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & (liLoopIndex + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pdValueToBeShownInLiveView = aldFlowValueInLiter(liLoopIndex)
                            Call DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & (liLoopIndex + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).chk_ExpandControl_DoWork()
                        End If

                    Next liLoopIndex

                    ' Hub channels 1 and 2 fill slots 2 to 5. Offset = 12 - (hub x 4 x (hub - 1) +
                    ' module x 4) and slot = hub x 2 + module: hub 1 gives offsets 12 and 8 for
                    ' slots 2 and 3, hub 2 gives offsets 4 and 0 for slots 4 and 5. The first 16
                    ' characters thus hold the hub meters in reverse, ahead of the local meters.
                    For liSPIHubLoopIndex = 1 To 2 Step 1

                        liIndexOfCurrentSPIHubDetailTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & liSPIHubLoopIndex.ToString)

                        ' Only uc_SPI_IO_Extension_Module_00_00 controls placed directly on the
                        ' hub's tab page are used. With none, that hub's two slots stay 0.0; with
                        ' more than one, the last found wins. Each slot is converted by the
                        ' WaterMeasurementControl inside its own module.
                        For Each wc2 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                            If TypeOf wc2 Is uc_SPI_IO_Extension_Module_00_00 Then

                                For liModuleLoopIndex = 0 To 1

                                    liMemoryAdressMSB = 12 - (liSPIHubLoopIndex * 4 * (liSPIHubLoopIndex - 1) + _
                                                         liModuleLoopIndex * 4)
                                    lsMessageBody = e.sData.Substring(liMemoryAdressMSB, 4)
                                    lTempSignedValue = Convert.ToInt64(lsMessageBody, 16)

                                    ' Calculation of the flow value corresponding to the actual SPI response message 
                                    ' from the A-ENV, since the MCU output is pulses per second and not liter per minute
                                    aldFlowValueInLiter((liSPIHubLoopIndex * 2) + liModuleLoopIndex) = _
                                    DirectCast(wc2.Controls("WaterMeasurementControl" & (liModuleLoopIndex + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(lTempSignedValue)

                                Next liModuleLoopIndex

                            End If

                        Next wc2

                    Next liSPIHubLoopIndex

                    ' Flow values go into the interlock list only while the list's own live view
                    ' is checked.
                    If InterlocklistControl.pbchk_LiveView_Checked = True Then

                        ' liFlowSlotIndex walks the six flow slots in step with the matching interlock
                        ' indices.
                        liFlowSlotIndex = 0

                        ' Indices 28, 29, 36, 37, 38 and 39 receive slots 0 to 5 in that order: 28
                        ' and 29 the local meters, 36 and 37 hub channel 1, 38 and 39 hub channel
                        ' 2. The slot counter advances only on these indices, so changing the
                        ' index list shifts every later slot.
                        For liLoopIndex = 0 To 39 Step 1

                            If liLoopIndex = 28 Or _
                               liLoopIndex = 29 Or _
                               liLoopIndex = 36 Or _
                               liLoopIndex = 37 Or _
                               liLoopIndex = 38 Or _
                               liLoopIndex = 39 Then

                                Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(liLoopIndex, _
                                                                                                         aldFlowValueInLiter(liFlowSlotIndex))
                                liFlowSlotIndex += 1

                            End If


                        Next liLoopIndex

                        Call InterlocklistControl.RefreshInterlockList()

                    End If

                ' Writes the water flow time configuration back as thresholds, once per
                ' uc_SPI_ADC_Module_03_00 in
                ' uc_SPI_IO_Hub_AdministrationListAboutConnectedModules. bFSP101InitializationDone
                ' limits each module to one write; a module whose position is not 1 or 2 never
                ' sets it and is checked again at every FSP101 reply.
                Case mod_Convert_FSPStringIntoInteger("FSP101_WaterFlow_ValidTimeConfig")

                    lsMessageBody = e.sData

                    For Each wc As UserControl In uc_SPI_IO_Hub_AdministrationListAboutConnectedModules
                        If TypeOf wc Is uc_SPI_ADC_Module_03_00 Then

                            loSPI_ADC_Module_03_00 = New uc_SPI_ADC_Module_03_00
                            loSPI_ADC_Module_03_00 = DirectCast(wc, uc_SPI_ADC_Module_03_00)
                            If loSPI_ADC_Module_03_00.bFSP101InitializationDone = False Then
                                ' The position is the last character of the control's name; CInt
                                ' throws InvalidCastException if that character is not a digit.
                                liModulePosnr = CInt(mod_Functions_StringRight(loSPI_ADC_Module_03_00.Name, 1))

                                ' The reply needs at least 24 characters. Position 2 clears the
                                ' first eight and keeps characters 8 to 23; position 1 keeps the
                                ' first eight, clears 8 to 15 and keeps 16 to 23. Because
                                ' lsMessageBody is reassigned, a second module handled in the same
                                ' reply masks the already masked text: position 2 then position 1
                                ' leaves only characters 16 to 23.
                                Select Case liModulePosnr

                                    Case Is = 2
                                        lsMessageBody = "00000000" & lsMessageBody.Substring(8, 16)

                                    Case Is = 1
                                        lsMessageBody = lsMessageBody.Substring(0, 8) & "00000000" & lsMessageBody.Substring(16, 8)

                                End Select

                                If liModulePosnr > 0 And liModulePosnr < 3 Then
                                    ' The masked text is queued as a WR of
                                    ' FSP101_WaterFlow_Thresholds to this form's module, and only
                                    ' then is the module's flag set.
                                    mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                             strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                             "FSP101_WaterFlow_Thresholds", lsMessageBody)
                                    loSPI_ADC_Module_03_00.bFSP101InitializationDone = True
                                End If

                            End If

                        End If
                    Next wc

                ' SPI hub connection status, handled only while bit value 64 of
                ' iStatusFlags_ReadingMDS is set. When bit 16 is set there is no hub: all four
                ' channel labels say so in light blue, and bArraySPIModuleAvailable keeps its
                ' previous entries.
                Case mod_Convert_FSPStringIntoInteger("FSP106_ExtSPI_Status")

                    If CBool(ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = True Then

                        luiTempMemory = Convert.ToUInt64(e.sData, 16)
                        lbTempBoolean = False

                        If CBool(mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, 16) = False) Then

                            ' For each channel, bit channel + 7 is tested: channel 1 uses bit 8,
                            ' channel 4 bit 11. A set bit means no connection and marks the
                            ' channel unavailable. A clear bit marks it available with the yellow
                            ' text, and FSP096 later fills that channel's combo boxes.
                            For liLoopIndex = 1 To 4 Step 1

                                liIndexOfCurrentSPIHubDetailTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & liLoopIndex.ToString)

                                If mod_Functions_CheckIfSpecificBitIsSet(luiTempMemory, liLoopIndex + 7) = True Then
                                    DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & liLoopIndex.ToString("0")), Label).Text = "No connection status available"
                                    DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & liLoopIndex.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    bArraySPIModuleAvailable(liLoopIndex - 1) = False
                                Else
                                    DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & liLoopIndex.ToString("0")), Label).Text = "An unidentifiable module is connected to this SPI hub channel"
                                    DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & liLoopIndex.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
                                    bArraySPIModuleAvailable(liLoopIndex - 1) = True
                                    lbTempBoolean = True
                                End If

                            Next liLoopIndex

                            ' If any channel is available, the module IDs are requested with an RD
                            ' of FSP096, whose reply is handled above; nothing is queued while a
                            ' file is being loaded.
                            If lbTempBoolean = True Then
                                If Not ProjectWideVariables.bCurrentlyLoadingFile Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_ExtSPI_ID", "")
                                End If
                            End If

                        Else

                            For liLoopIndex = 1 To 4 Step 1

                                liIndexOfCurrentSPIHubDetailTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & liLoopIndex.ToString)

                                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & liLoopIndex.ToString("0")), Label).Text = "No SPI Hub available"
                                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(liIndexOfCurrentSPIHubDetailTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & liLoopIndex.ToString("0")), Label).BackColor = Color.FromArgb(211, 225, 250)

                            Next liLoopIndex

                        End If

                    End If

                    '####################### A-ENV_00_04 #######################
                Case mod_Convert_FSPStringIntoInteger("FSP122_ExtSPI_4_ADC_SigScaledAndAveraged")

                    ' Three scaled ADC values of SPI channel 4, fields at characters 0, 4 and 8
                    ' shown on labels 4, 3 and 2 in that order. Each signed count is multiplied by
                    ' 0.000335693359375, so 1000 hex gives 1.375 and shows as 01.375000V. Shown
                    ' only under controller live view; nothing is stored.
                    ldTempAdditionalMultiplier = 0.000335693359375

                    If chk_ControllerLiveView.Checked = True Then
                        lbl_ActValueSPICH4ADCScaled4.Text = (Convert.ToInt16(e.sData.Substring(0, 4), 16) * ldTempAdditionalMultiplier).ToString("00.000000") & "V"
                        lbl_ActValueSPICH4ADCScaled3.Text = (Convert.ToInt16(e.sData.Substring(4, 4), 16) * ldTempAdditionalMultiplier).ToString("00.000000") & "V"
                        lbl_ActValueSPICH4ADCScaled2.Text = (Convert.ToInt16(e.sData.Substring(8, 4), 16) * ldTempAdditionalMultiplier).ToString("00.000000") & "V"
                    End If

                ' Controller 3 values with the same six-field layout as FSP079, but decoded
                ' without any live view check, so these controls update on every reply.
                Case mod_Convert_FSPStringIntoInteger("FSP129_Controller_3_Values")

                    ' Controller 3 output values
                    liInitialString_16Bit = 0
                    PiControllerControl3.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                    liInitialString_16Bit += 6
                    PiControllerControl3.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                    liInitialString_16Bit += 6
                    PiControllerControl3.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                    liInitialString_16Bit += 6
                    PiControllerControl3.chk_ExpandControl_DoWork()

                    ' Difference Multiplier for Controller 3
                    DifferenceMultiplierControlC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                    liInitialString_16Bit += 6
                    DifferenceMultiplierControlC3.chk_ExpandControl_DoWork()

                    MuxControlActualValueC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                    liInitialString_16Bit += 6
                    MuxControlActualValueC3.chk_ExpandControl_DoWork()

                    ' Setvalue within the Mux for Controller 3
                    MuxControlSetValueC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(liInitialString_16Bit, 6) & "00"), 16))
                    liInitialString_16Bit += 6
                    MuxControlSetValueC3.chk_ExpandControl_DoWork()

                ' PWM mux set values, three 24-bit fields in reverse order: PWM3 at characters 0
                ' to 5, PWM2 at 6 to 11, PWM1 at 12 to 17. Decoded without a live view check.
                Case mod_Convert_FSPStringIntoInteger("FSP137_PWMMux_SetValue")

                    MuxControlSetValuePWM3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(0, 6) & "00"), 16))
                    MuxControlSetValuePWM3.chk_ExpandControl_DoWork()
                    MuxControlSetValuePWM2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))

                    MuxControlSetValuePWM2.chk_ExpandControl_DoWork()
                    MuxControlSetValuePWM1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32((e.sData.Substring(12, 6) & "00"), 16))
                    MuxControlSetValuePWM1.chk_ExpandControl_DoWork()


            End Select

        End If


        ' Refreshes data logger channels 1 to 20 from the values last stored by the blocks above.
        ' It sits after the If, so it runs for every reply event, including replies from other
        ' modules and FSP numbers not handled here. A logged value changes only after its own
        ' reply has been decoded and, for gated blocks, only while the matching live view was on.
        For liDataLoggerLoopIndex = 1 To 20 Step 1

            ' A channel is refreshed when it is in use and its owner text occurs anywhere in this
            ' form's name, because Contains matches substrings.
            If FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).bDLChannelInUse = True And _
                Me.Name.Contains(FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelInUseByThisForm) = True Then

                ' The channel name must equal one of these strings exactly, including commas and
                ' spelling; any other name leaves the entry's value, unit and format unchanged.
                ' Each case sets unit and format together with the value.
                Select Case FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLCurrentChannelName ' look what channel to be refreshed

                    ' Supply channels read the fields FSP050 sets on every matching reply and log
                    ' them with three decimals.
                    Case Is = "+1,2V supply"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "+2,5V supply"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "+3,3V supply"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "+5,0V supply"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "+12,0V supply"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "-12,0V supply"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    ' Module temperatures come from FSP053 in whole degrees, hence format 00; the
                    ' external sensors come from FSP066 and keep two decimals.
                    Case Is = "Temperature environment"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "00"

                    Case Is = "Temperature FPGA"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "00"

                    Case Is = "Temperature regulator"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "00"

                    Case Is = "Temperature ext. sensor 1"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dExtTempSensor(0)
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00"

                    Case Is = "Temperature ext. sensor 2"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dExtTempSensor(1)
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00"

                    Case Is = "Temperature ext. sensor 3"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dExtTempSensor(2)
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00"

                    Case Is = "Temperature ext. sensor 4"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = dExtTempSensor(3)
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00"

                    ' Controller channels read properties set by FSP079 and FSP089, which change
                    ' only under the controller live view; controller 3 has no logger channel
                    ' here.
                    Case Is = "Controller1 SetValue"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = MuxControlSetValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = MuxControlActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = DifferenceMultiplierControlC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller2 SetValue"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = MuxControlSetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = MuxControlActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = DifferenceMultiplierControlC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    Case Is = "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.00000"

                    ' Threshold channels take the values FSP051 stores. There is no negative case
                    ' for channel 5, matching FSP051, which reads no negative threshold for it.
                    Case Is = "Interl. CH1 tresh. value pos."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH2 tresh. value pos."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH5 tresh. value pos."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH1 tresh. value neg."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    ' Direct comparator measurement value
                    Case Is = "Interl. CH1 direct value"
                        ' Direct and filter values come from FSP052, which stores them only while
                        ' the environment live view is checked.
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH2 direct value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH3 direct value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH4 direct value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH5 direct value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    ' High frequent filtered comparator measurement value
                    Case Is = "Interl. CH1 filter value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH2 filter value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH3 filter value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH4 filter value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    Case Is = "Interl. CH5 filter value"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.000"

                    ' Waterflow channels read the two local meter controls' shown value, which
                    ' FSP100 sets only under the water flow live view; the four hub flow slots
                    ' have no logger channel.
                    Case Is = "Waterflow 1"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = WaterMeasurementControl01.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.0"

                    Case Is = "Waterflow 2"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).dDLCurrentChannelValue = WaterMeasurementControl02.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(liDataLoggerLoopIndex).sDLChannelValueFormat = "0.0"

                End Select

            End If

        Next liDataLoggerLoopIndex

    End Sub

End Class

End Namespace
