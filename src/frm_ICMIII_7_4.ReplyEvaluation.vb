' Part of frm_ICMIII_7_4 (reply decoder), after the previous version frm_ICMIII_7_3.
Option Strict Off
Option Explicit On

Imports System.Threading.Thread
Imports System.IO.Ports
Imports ACU_Controls.ucMUXControl
Imports ACU_Controls.ucActualValueSelection_Bool
Imports ACU_Controls.ucRegelkreis
Imports ACU_Controls.ucActualValueSelection
Imports ZedGraph           ' Classes (Bib.: ZedGraph.dll)
Imports ShowMsg
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes a read reply for this form's module. e.iFSP picks the block and e.sData carries its
    ''' hex payload. Each Case takes fields at fixed character offsets, converts them, and writes
    ''' labels, form fields, the interlock list or the controller controls. Substring throws if
    ''' sData is shorter than the highest offset a Case reads, and Convert throws on non-hex text.
    ''' Some Cases store values even with their live-view checkbox off, while others skip all work
    ''' then.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)

        Dim iCounter As Integer
        Dim uiData As UInt64
        Dim iBit As Integer

        ' Replies addressed to another USI or module skip all decoding; only the logger call at
        ' the end still runs for them.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then
            ' Each Case label is an FSP name converted to its number at run time. The labels are
            ' evaluated in order until one equals e.iFSP, and an FSP with no matching Case is
            ' ignored.
            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")                ' Modul Status
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The whole payload is one hex number of up to 16 digits. Each status bit
                        ' below turns its label green with the active text when set, and coral
                        ' with the inactive text when clear.
                        uiData = Convert.ToUInt64(e.sData, 16)
                        ' Bit 23 : Der Hauptschuetz INX01 ist geschlossen
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 23) Then
                            lbl_MainContactorClosed.BackColor = cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            lbl_MainContactorClosed.BackColor = cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If
                        ' Bit 22 : Der Status des EXtControllerLock Signal 
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 22) Then
                            lbl_ExtControllerLock.BackColor = cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                        Else
                            lbl_ExtControllerLock.BackColor = cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                        End If
                        ' Bit 21 : PSS (Power Save Supply) active 
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 21) Then
                            lbl_PSSActive.BackColor = cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            lbl_PSSActive.BackColor = cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If
                        ' Bit 20 : Box is Overtemperature and has locked the Controller 
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 20) Then
                            lbl_ControllerEnable.BackColor = cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            lbl_ControllerEnable.BackColor = cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If
                        ' Bit  8 : Status of USI mode of which the module was plugged in
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 8) Then
                            lbl_USIInHighspeed.BackColor = cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If
                        ' Bit  5 : Indicates that all interlocks are fullfilled
                        '        : If this is not wanted the status has to be set by setting the REMIR 402 (0x162)
                        '        : Reinitialise Intlk. Bit circuit (RE_INI_I1...) locally
                        '        : This will do a interlock reset and check of the external sense lines connection
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 5) Then
                            lbl_NoInterlock.BackColor = cColorLightGreen
                            lbl_NoInterlock.Text = "Tripline OK"
                        Else
                            lbl_NoInterlock.BackColor = cColorLightCoral
                            lbl_NoInterlock.Text = "Tripline tripped"
                        End If
                        ' Bit 2  : Module Ready
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 2) Then
                            lbl_ModuleReady.BackColor = cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If
                        ' Bit 1  : Checksumme und Firmware OK
                        If mod_Functions_CheckIfSpecificBitIsSet(uiData, 1) Then
                            lbl_CheckSum.BackColor = cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If
                        '----------------------------------------------------
                        ' Power Supply Status
                        '----------------------------------------------------
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(uiData, 16)
                            ' The value the helper returns for position 16 picks the supply state
                            ' text. 12 and 13 have no Case of their own and, like any value
                            ' outside 0 to 15, end in Case Else. Green marks 5 and 7, yellow marks
                            ' 3, 4 and 8, and coral marks all others.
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
                ' Two 40-bit fields of 10 hex digits each, at characters 0 to 9 and 10 to 19, so
                ' sData needs at least 20 characters. For each interlock index 0 to 39, the bit of
                ' the second field is passed before the bit of the first. Example: a second field
                ' of 0000000004 sets only bit 2, so only index 2 gets True in that argument.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")              ' Modul InterlocksStatus und Mask
                    ' Daten auslesen, AusgabeFeld leeren und Daten aufteilen
                    Dim uiData1 = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    Dim uiPending = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    For iBit = 0 To 39
                        ' Ansteuerung des Index enstprechend dem Namen der Interuptliste
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList( _
                            iBit, _
                            Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uiPending, iBit)), _
                            Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uiData1, iBit)))
                    Next
                    ' The list is redrawn once after all 40 entries are written, not once per
                    ' entry.
                    InterlocklistControl.RefreshInterlockList()
                ' One bit per interlock index 0 to 39, taken from the whole payload. Each bit goes
                ' to the list entry with the same index, and bits above 39 are not read.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")                ' Modul Interlocks Enable
                    ' Daten auslesen, AusgabeFeld leeren und Daten aufteilen
                    Dim uiData1 = Convert.ToUInt64(e.sData, 16)
                    For iBit = 0 To 39
                        ' Ansteuerung des Index enstprechend dem Namen der Interuptliste
                        InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList( _
                            iBit, _
                            mod_Functions_CheckIfSpecificBitIsSet(uiData1, iBit))
                    Next
                    InterlocklistControl.RefreshInterlockList()

                ' Seven 8-character serial numbers, each in a 12-character block whose first 4
                ' characters are skipped. They sit at offsets 4, 16, 28, 40, 52, 64 and 76, so
                ' sData needs 84 characters. The extension module comes first, then comparator
                ' numbers 5 down to 1, then the ICM.
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")                ' Seriennummer des Moduls
                    ' Daten auslesen, AusgabeFeld leeren und Daten aufteilen
                    Dim sExtensionModuleSN = e.sData.Substring(4, 8)
                    Dim sComparatorModuleReadSN5 = e.sData.Substring(16, 8)
                    Dim sComparatorModuleReadSN4 = e.sData.Substring(28, 8)
                    Dim sComparatorModuleReadSN3 = e.sData.Substring(40, 8)
                    Dim sComparatorModuleReadSN2 = e.sData.Substring(52, 8)
                    Dim sComparatorModuleReadSN1 = e.sData.Substring(64, 8)
                    Dim sICM_SN = e.sData.Substring(76, 8)
                    ' The serial labels and their colour check are updated only with environment
                    ' live view on.
                    If chk_EnvironmentLiveView.Checked = True Then
                        lbl_ExtensionModuleReadSN.Text = sExtensionModuleSN
                        lbl_ComparatorModuleReadSN5.Text = sComparatorModuleReadSN5
                        lbl_ComparatorModuleReadSN4.Text = sComparatorModuleReadSN4
                        lbl_ComparatorModuleReadSN3.Text = sComparatorModuleReadSN3
                        lbl_ComparatorModuleReadSN2.Text = sComparatorModuleReadSN2
                        lbl_ComparatorModuleReadSN1.Text = sComparatorModuleReadSN1
                        lbl_ICMReadSN.Text = sICM_SN
                        For iCounter = 0 To 4
                            ' The lookup depends on controls named with the suffixes 1 to 5 lying
                            ' directly in tabpg_EnvironmentData. Controls(name) returns Nothing for a
                            ' missing name, and reading .Text then throws. The comparison is an
                            ' exact string match, so case and spaces in the expected text count.
                            If CType(tabpg_EnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" + (iCounter + 1).ToString("0")), System.Windows.Forms.TextBox).Text _
                                = CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleReadSN" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text Then
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleReadSN" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = cColorLightGreen
                            Else
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleReadSN" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = cColorLightCoral
                            End If
                        Next
                        If lbl_ExtensionModuleReadSN.Text = tbo_ExpectedExtensionModuleSN.Text Then
                            lbl_ExtensionModuleReadSN.BackColor = cColorLightGreen
                        Else
                            lbl_ExtensionModuleReadSN.BackColor = cColorLightCoral
                        End If
                        If lbl_ICMReadSN.Text = tbo_ExpectedICM_SN.Text Then
                            lbl_ICMReadSN.BackColor = cColorLightGreen
                        Else
                            lbl_ICMReadSN.BackColor = cColorLightCoral
                        End If
                    End If
                    ' Runs even with live view off. An extension serial of eight zeros hides the
                    ' option signal selector and its label; any other value shows them.
                    If sExtensionModuleSN = "00000000" Then
                        lbl_OptExtD14_LstOpt.Visible = False
                        muxc_OptExtD14_OptSigSel.Visible = False
                    Else
                        lbl_OptExtD14_LstOpt.Visible = True
                        muxc_OptExtD14_OptSigSel.Visible = True
                    End If

                ' Three 40-bit fields of 10 hex digits, at offsets 0, 10 and 20. For each index
                ' from 39 down to 0, the entry is selected first, then read, then three of its
                ' flags are replaced, and then it is copied back into the list.
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")                ' Modul Conditional Interlocks Values and Mask
                    ' Daten auslesen, AusgabeFeld leeren und Daten aufteilen
                    Dim uiData1 = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    Dim uiMask_n = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    Dim uiMask_l = Convert.ToUInt64(e.sData.Substring(20, 10), 16)
                    For iBit = 39 To 0 Step -1
                        ' Ansteuerung des Index enstprechend dem Namen der Interuptliste
                        InterlocklistControl.piInterlockBitIndex = iBit
                        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                        InterlocklistControl.pbInterlockConditionallyEnabled = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uiData1, iBit))
                        ' Both mask fields are inverted, so a set bit turns capture off. Example:
                        ' bit 3 set in uiMask_n gives pbCaptureMemorizedInterlock False for index
                        ' 3.
                        InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(uiMask_n, iBit)
                        InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(uiMask_l, iBit)
                        InterlocklistControl.CopyInterlockIntoInterlockList()
                    Next

                ' Seven 4-digit fields at offsets 0, 4, 8, 16, 20, 24 and 28; characters 12 to 15
                ' are not read. Each is parsed as a signed 16-bit value and multiplied by the same
                ' factor. Example: 1000 hex is 4096, giving 1.25 V, and FFFF is -1, giving a small
                ' negative value. All seven are stored even when live view is off.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")      ' Survailance of five supply voltages
                    dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125)
                    ' The two 12 V channels are also multiplied by 1.524. Example: 2000 hex is
                    ' 8192, which gives 2.5 and then 3.81 V.
                    dModuleAnalogPowerNeg12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 1.524
                    dModuleAnalogPowerPos12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 1.524
                    dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)
                    ' Each label shows two decimals plus V. mod_Functions_CheckValueSetColor then
                    ' colours it coral or green against that channel's own pair of constants.
                    If chk_EnvironmentLiveView.Checked = True Then
                        lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") + "V"
                        lbl_ModuleAnalogPowerPos2_75V.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dModuleAnalogPowerPos2_75V, _
                            cdMaxModuleAnalogPowerPos2_75V, _
                            cdMinModuleAnalogPowerPos2_75V, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") + "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dModuleAnalogPowerNeg12_0V, _
                            cdMaxModuleAnalogPowerNeg12_0V, _
                            cdMinModuleAnalogPowerNeg12_0V, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") + "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dModuleAnalogPowerPos12_0V, _
                            cdMaxModuleAnalogPowerPos12_0V, _
                            cdMinModuleAnalogPowerPos12_0V, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") + "V"
                        ' As in every call here, the upper limit comes before the lower one.
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dModuleDigitalPowerPos5_0V, _
                            cdMaxModuleDigitalPowerPos5_0V, _
                            cdMinModuleDigitalPowerPos5_0V, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dModuleDigitalPowerPos3_3V, _
                            cdMaxModuleDigitalPowerPos3_3V, _
                            cdMinModuleDigitalPowerPos3_3V, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dModuleDigitalPowerPos2_5V, _
                            cdMaxModuleDigitalPowerPos2_5V, _
                            cdMinModuleDigitalPowerPos2_5V, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dModuleDigitalPowerPos1_2V, _
                            cdMaxModuleDigitalPowerPos1_2V, _
                            cdMinModuleDigitalPowerPos1_2V, _
                            cColorLightCoral, _
                            cColorLightGreen)
                    End If
                ' Five comparator modules in 8-digit blocks. The first 4 digits hold the negative
                ' adjusted threshold and the next 4 the positive one, both signed 16-bit values
                ' times 0.000335693359375. Module index 4 has no negative value, so its first 4
                ' digits are not read. Example: 1000 hex is 4096, giving 1.375 V. These fields are
                ' stored regardless of the checkboxes.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")      ' Comparator Module Potentiometer Values
                    For iCounter = 0 To 4
                        If iCounter < 4 Then strctComparatorModule(iCounter).dNegAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(iCounter * 8, 4), 16) * 0.000335693359375)
                        strctComparatorModule(iCounter).dPosAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(iCounter * 8 + 4, 4), 16) * 0.000335693359375)
                    Next

                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The adjusted-threshold labels are filled from the interlock list's set
                        ' values. An even index i goes to positive label i/2+1, and an odd index
                        ' to negative label (i-1)/2+1. Example: index 5 fills negative label 3 and
                        ' index 8 fills positive label 5. Both divisions come out exact, so
                        ' Convert.ToInt32 never rounds here.
                        For iCounter = 0 To 8
                            Select Case iCounter
                                Case 0, 2, 4, 6, 8
                                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleAdjPosThresholdValue" + System.Convert.ToInt32((iCounter) / 2 + 1).ToString("0")), System.Windows.Forms.Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(iCounter).ToString("0.00") + "V"
                                Case 1, 3, 5, 7
                                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleAdjNegThresholdValue" + System.Convert.ToInt32((iCounter - 1) / 2 + 1).ToString("0")), System.Windows.Forms.Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(iCounter).ToString("0.00") + "V"
                            End Select
                        Next
                        ' The measured thresholds go back into the interlock list with the same
                        ' even/odd mapping. Indices 9 to 39 match no Case and stay unchanged.
                        For iCounter = 0 To 39
                            Select Case iCounter
                                Case 0, 2, 4, 6, 8
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iCounter, strctComparatorModule(System.Convert.ToInt32(iCounter / 2)).dPosAdjustedThresholdValue)
                                Case 1, 3, 5, 7
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iCounter, strctComparatorModule(System.Convert.ToInt32((iCounter - 1) / 2)).dNegAdjustedThresholdValue)
                            End Select
                        Next
                        InterlocklistControl.RefreshInterlockList()
                        ' Each measured-threshold label is coloured against a band around the
                        ' adjusted-threshold label text written just above. The band is widened by
                        ' tbo_FieldToleranceBand in millivolts. Example: adjusted 2.00 with 50
                        ' gives a green range of 1.95 to 2.05. The fifth module has only the
                        ' positive side.
                        For iCounter = 0 To 4
                            If iCounter < 4 Then
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text = strctComparatorModule(iCounter).dNegAdjustedThresholdValue.ToString("0.00") + "V"
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = _
                                mod_Functions_CheckValueSetColor( _
                            strctComparatorModule(iCounter).dNegAdjustedThresholdValue, _
                            CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleAdjNegThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False), _
                            CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleAdjNegThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True), _
                            cColorLightCoral, _
                            cColorLightGreen)
                            End If
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text = strctComparatorModule(iCounter).dPosAdjustedThresholdValue.ToString("0.00") + "V"
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = _
                                mod_Functions_CheckValueSetColor( _
                                strctComparatorModule(iCounter).dPosAdjustedThresholdValue, _
                                CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleAdjPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False), _
                                CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleAdjPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True), _
                                cColorLightCoral, _
                                cColorLightGreen)
                        Next
                    End If
                    ' This does not depend on environment live view. With both checkboxes on, the
                    ' same actual values are written and the list is refreshed twice in one reply.
                    If InterlocklistControl.pbchk_LiveView_Checked = True Then
                        For iCounter = 0 To 39
                            Select Case iCounter
                                Case 0, 2, 4, 6, 8
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iCounter, strctComparatorModule(System.Convert.ToInt32(iCounter / 2)).dPosAdjustedThresholdValue)
                                Case 1, 3, 5, 7
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iCounter, strctComparatorModule(System.Convert.ToInt32((iCounter - 1) / 2)).dNegAdjustedThresholdValue)
                            End Select
                        Next
                        InterlocklistControl.RefreshInterlockList()
                    End If

                ' Unlike FSP051, nothing here is stored unless environment live view is on, so
                ' dFilteredMeasuredValue and dDirectMeasuredValue keep their old values otherwise.
                ' Each module's 8-digit block holds the filtered value first and the direct value
                ' second, with the FSP051 scale.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")      ' Comparator Values
                    If chk_EnvironmentLiveView.Checked = True Then
                        Dim dValue As Double
                        For iCounter = 0 To 4
                            dValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(iCounter * 8, 4), 16) * 0.000335693359375)
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text = dValue.ToString("0.00") + "V"
                            strctComparatorModule(iCounter).dFilteredMeasuredValue = dValue
                            ' The colour band is read back from the measured-threshold label texts
                            ' that the FSP051 Case writes. The fifth module has no negative
                            ' threshold label, so its lower limit is fixed at -11.
                            If iCounter < 4 Then
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = _
                                    mod_Functions_CheckValueSetColor( _
                                    dValue, _
                                    mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), _
                                    mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), _
                                    cColorLightCoral, _
                                    cColorLightGreen)
                            Else
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = _
                                   mod_Functions_CheckValueSetColor( _
                                   dValue, _
                                   mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), _
                                   -11, _
                                   cColorLightCoral, _
                                   cColorLightGreen)
                            End If

                            ' The second half of the block is the direct value, coloured with the
                            ' same band as the filtered one.
                            dValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(iCounter * 8 + 4, 4), 16) * 0.000335693359375)
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text = dValue.ToString("0.00") + "V"
                            strctComparatorModule(iCounter).dDirectMeasuredValue = dValue
                            If iCounter < 4 Then
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = _
                                    mod_Functions_CheckValueSetColor( _
                                    dValue, _
                                    mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), _
                                    mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), _
                                    cColorLightCoral, _
                                    cColorLightGreen)
                            Else
                                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).BackColor = _
                                    mod_Functions_CheckValueSetColor( _
                                    dValue, _
                                    mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (iCounter + 1).ToString("0")), System.Windows.Forms.Label).Text), _
                                    -11, _
                                    cColorLightCoral, _
                                    cColorLightGreen)
                            End If
                        Next
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")                ' Modul Tempraturesurvaillance
                    ' Three one-byte temperatures at offsets 2, 4 and 6; the first byte is not
                    ' read. Two hex digits always give 0 to 255, so these values are never
                    ' negative. Example: 2D gives 45 and the label shows 45°C.
                    Dim dEnvironmentTemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                    Dim dFPGATemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                    Dim dRegulatorTemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' Format 00 pads to two digits, so 5 shows as 05. The lower colour limit
                        ' for all three temperatures is fixed at 10.
                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperature.ToString("00") + "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dEnvironmentTemperature, _
                            cdMaxEnvironmentTemperatureValue, _
                            10, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_FPGATemperatureValue.Text = dFPGATemperature.ToString("00") + "°C"
                        lbl_FPGATemperatureValue.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dFPGATemperature, _
                            cdMaxFPGATemperatureValue, _
                            10, _
                            cColorLightCoral, _
                            cColorLightGreen)
                        lbl_RegulatorTemperatureValue.Text = dRegulatorTemperature.ToString("00") + "°C"
                        lbl_RegulatorTemperatureValue.BackColor = _
                            mod_Functions_CheckValueSetColor( _
                            dRegulatorTemperature, _
                            cdMaxRegulatorTemperatureValue, _
                            10, _
                            cColorLightCoral, _
                            cColorLightGreen)
                    End If
                ' Four signed 16-bit fields starting at offset 2, stored in reverse order: offset
                ' 14 goes to sensor 0 (label A) and offset 2 to sensor 3 (label D). Example: 0C80
                ' is 3200, giving about 24.9 °C, and FF00 is -256, giving about -2.0 °C. The
                ' values are stored even with live view off.
                Case mod_Convert_FSPStringIntoInteger("FSP066_ADT7410Temperatures")                ' Modul Ext Temperature
                    dExtTempSensor(3) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 4), 16) * 0.007781982421875)
                    dExtTempSensor(2) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 4), 16) * 0.007781982421875)
                    dExtTempSensor(1) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(10, 4), 16) * 0.007781982421875)
                    dExtTempSensor(0) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(14, 4), 16) * 0.007781982421875)
                    If chk_EnvironmentLiveView.Checked = True Then
                        lbl_ExtTempSensor_D.Text = dExtTempSensor(3).ToString("0.0") + "°C"
                        lbl_ExtTempSensor_C.Text = dExtTempSensor(2).ToString("0.0") + "°C"
                        lbl_ExtTempSensor_B.Text = dExtTempSensor(1).ToString("0.0") + "°C"
                        lbl_ExtTempSensor_A.Text = dExtTempSensor(0).ToString("0.0") + "°C"
                    End If
                ' Nine 6-digit fields. Each is padded with 00 to eight digits before the Int32
                ' parse, so the 24-bit value fills the upper three bytes and its top bit becomes
                ' the sign. Example: 7FFFFF becomes 7FFFFF00, and 800000 becomes Int32.MinValue.
                ' Each scaled value is set on its control, and then chk_ExpandControl_DoWork is
                ' called on that control.
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")       ' Adder,PI- and DifferenceMultiplierController1, ActualValue and SetValue
                    mmc_Adder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    mmc_Adder1.chk_ExpandControl_DoWork()
                    muxc_Adder1Summand2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                    muxc_Adder1Summand2.chk_ExpandControl_DoWork()
                    muxc_Adder1Summand1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                    muxc_Adder1Summand1.chk_ExpandControl_DoWork()
                    picc_PIController1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))
                    picc_PIController1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                    picc_PIController1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))
                    picc_PIController1.chk_ExpandControl_DoWork()
                    dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) + "00", 16))
                    dmc_DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                    muxc_ActualValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) + "00", 16))
                    muxc_ActualValueC1.chk_ExpandControl_DoWork()
                    muxc_SetValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) + "00", 16))
                    muxc_SetValueC1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")       ' PI-, and DifferenceMultiplierController2, ActualValue and SetValue
                    picc_PIController2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    picc_PIController2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                    picc_PIController2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                    picc_PIController2.chk_ExpandControl_DoWork()
                    dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))
                    dmc_DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                    muxc_ActualValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                    muxc_ActualValueC2.chk_ExpandControl_DoWork()
                    muxc_SetValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))
                    muxc_SetValueC2.chk_ExpandControl_DoWork()

                ' Four fields with the FSP079 encoding, at offsets 0, 6, 12 and 18.
                Case mod_Convert_FSPStringIntoInteger("FSP099_UdCorrectionValues")       ' Status of operation mode "Push Pull Mode 50 Hz" and its Setvalues
                    muxc_PWMSetValue_0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    muxc_PWMSetValue_0.chk_ExpandControl_DoWork()
                    udcc_UdCorrectionControl0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                    udcc_UdCorrectionControl0.chk_ExpandControl_DoWork()
                    muxc_UdCorrection_0_CtrlValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                    muxc_UdCorrection_0_CtrlValue.chk_ExpandControl_DoWork()
                    muxc_UdCorrection_0_ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))
                    muxc_UdCorrection_0_ActualValue.chk_ExpandControl_DoWork()

                ' Two 6-digit fields in reverse order: offset 6 feeds WaterMeasurementControl01
                ' and offset 0 feeds WaterMeasurementControl02. They are parsed as Int64, so
                ' unlike the controller fields they stay unsigned. Each control's f_dCalcFlowValue
                ' converts them even with water live view off. dFlowValue has three slots, but
                ' only 0 and 1 are filled.
                Case mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us")       ' FSP100 : Water Flow Values in (10 µs steps)
                    Dim dFlowValue(2) As Double
                    Dim sHexValue As String
                    Dim HexVal As Long
                    ' Abholen der und konvertieren der Werte aud HEX->long->double
                    ' und umrechnen in Strömungswerte in l/min, sowie setzen 
                    ' der Werte in die Controls WaterMeasurementControl01 bis WaterMeasurementControl02
                    For iCounter = 0 To 1
                        ' Example: iCounter 0 reads characters 6 to 11, and iCounter 1 reads
                        ' characters 0 to 5.
                        sHexValue = e.sData.Substring((1 - iCounter) * 6, 6)
                        HexVal = Convert.ToInt64(sHexValue, 16)
                        dFlowValue(iCounter) = CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (iCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl).f_dCalcFlowValue(HexVal)
                        ' Abholen der und konvertieren der Strömungswerte aud HEX->long->double
                        If chk_WaterFlowLiveView.Checked = True Then
                            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (iCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl).pdValueToBeShownInLiveView = dFlowValue(iCounter)
                            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (iCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl).chk_ExpandControl_DoWork()
                        End If
                    Next
                    ' Interlock entries 28 and 29 receive the first and second flow value. iCount1
                    ' advances only on those two indices.
                    If InterlocklistControl.pbchk_LiveView_Checked = True Then
                        Dim iCount1 As Integer
                        iCount1 = 0
                        For iCounter = 0 To 39
                            Select Case iCounter
                                Case 28 To 29
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iCounter, dFlowValue(iCount1))
                                    iCount1 += 1
                            End Select
                        Next
                        InterlocklistControl.RefreshInterlockList()
                    End If

                ' The single 6-digit field at offset 0 is decoded twice with the FSP079 encoding,
                ' once for the multiplexer control and once for the valve control.
                Case mod_Convert_FSPStringIntoInteger("FSP103_WaterValveMuxValue")       ' FSP103 : Water Valve Values
                    muxc_WaterValve.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    muxc_WaterValve.chk_ExpandControl_DoWork()
                    wvc_WaterValveControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    wvc_WaterValveControl.chk_ExpandControl_DoWork()


                ' Handled only while bit value 64 of iStatusFlags_ReadingMDS is set. Four 12-digit
                ' blocks arrive in reverse channel order, each starting with a two-digit module ID
                ' and a two-digit version. Only channels marked in bArraySPIModuleAvailable are
                ' updated, and the FSP106 Case sets those flags.
                Case mod_Convert_FSPStringIntoInteger("FSP096_ExtSPI_ID")
                    If (mod_Variables.ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then
                        Dim liTabPageIndex As Integer
                        Dim sAnswerOnQuery As String

                        For iSPIHubchannel As Integer = 1 To 4
                            ' IndexOfKey returns -1 when no tab page has that name, and Item(-1)
                            ' then throws.
                            liTabPageIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey(
                                "tabpg_SPIHubCH" & iSPIHubchannel.ToString)
                            ' Channel 1 reads characters 36 to 47 and channel 4 reads characters 0
                            ' to 11.
                            sAnswerOnQuery = e.sData.Substring((4 - iSPIHubchannel) * 12, 12)

                            Dim liSPIModuleID As Integer = Convert.ToInt32(sAnswerOnQuery.Substring(0, 2), 16)
                            Dim liSPIModuleVers As Integer = Convert.ToInt32(sAnswerOnQuery.Substring(2, 2), 16)

                            '#### first set the SPI Channel hub dropdown for the Module at position at SPIHubChannel minus 1
                            If bArraySPIModuleAvailable(iSPIHubchannel - 1) Then
                                ' The combo box index is the module ID plus one, so ID 0 selects
                                ' entry 1. The version index is used as read, and both boxes get
                                ' the unchanged background colour.
                                CType(tabctl_FunctionalityCollection.TabPages.Item(liTabPageIndex).Controls(
                                    "cbo_SelectConnectedModule_SPI_CH" & iSPIHubchannel.ToString("0")), ComboBox).
                                    SelectedIndex = liSPIModuleID + 1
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
                ' Also handled only while bit value 64 of iStatusFlags_ReadingMDS is set. The
                ' payload is one hex number. If bit 16 is set, all four channel labels report no
                ' hub and bArraySPIModuleAvailable stays as it was. Otherwise each channel's own
                ' bit decides its label and flag.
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

                                ' Channel n uses bit n+7, so channels 1 to 4 are bits 8 to 11. A
                                ' set bit shows no connection status and clears the channel's
                                ' flag; a clear bit marks the channel available.
                                If mod_Functions_CheckIfSpecificBitIsSet(ltmpMDSCheck, iSPIHubchannel + 7) Then
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), System.Windows.Forms.Label).Text = "No connection status available"
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), System.Windows.Forms.Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    bArraySPIModuleAvailable(iSPIHubchannel - 1) = False
                                Else
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), System.Windows.Forms.Label).Text = "An unidentifiable module is connected to this SPI hub channel"
                                    CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                    iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                    "0")), System.Windows.Forms.Label).BackColor = ProjectWideConstants.cColorLightYellow
                                    bArraySPIModuleAvailable(iSPIHubchannel - 1) = True
                                    bNewModulesDetected = True
                                End If
                            Next

                            '#### Retrieve the Hub channel's characteristic
                            If bNewModulesDetected Then
                                ' The FSP096 ID query is queued once per reply when at least one
                                ' channel has a module, but not while a file is loading.
                                If Not ProjectWideVariables.bCurrentlyLoadingFile Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr,
                                                                      strctModulePosition.iModuleNr,
                                                                      "FSP096_ExtSPI_ID", "")
                                End If
                            End If
                        Else
                            For iSPIHubchannel As Integer = 1 To 4
                                iTabPageIndex =
                                    tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & _
                                                                                       iSPIHubchannel.ToString)

                                ' Without a hub, every channel label gets the same text and a
                                ' fixed light blue background.
                                CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                "0")), System.Windows.Forms.Label).Text = "No SPI Hub available"
                                CType(tabctl_FunctionalityCollection.TabPages.Item( _
                                iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPIHubchannel.ToString( _
                                "0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(211, 225, 250)
                            Next
                        End If
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP054_ModuleTemperaturesComparationThresholds")

                    ' The shared handlers are detached while the three threshold textboxes are
                    ' filled, so filling them from the reply does not mark the form as changed.
                    mod_Functions_RemoveCommonHandlers(Me, _handler)
                    ' Three one-byte thresholds at offsets 0, 2 and 4.
                    tbo_EnvironmentTemperatureValueThreshold.Text = Convert.ToInt16(e.sData.Substring(0, 2), 16).ToString("00") & "°C"
                    tbo_FPGATemperatureValueThreshold.Text = Convert.ToInt16(e.sData.Substring(2, 2), 16).ToString("00") & "°C"
                    tbo_RegulatorTemperatureValueThreshold.Text = Convert.ToInt16(e.sData.Substring(4, 2), 16).ToString("00") & "°C"
                    mod_Functions_AddCommonHandlers(Me, _handler)
                    ' Both threshold controls are enabled here, once the textboxes hold values
                    ' read from the module.
                    btn_WriteTemperatureThresholds.Enabled = True
                    chk_AddTemperatureThresholdsToParameters.Enabled = True

            End Select
        End If
        ' Called for every reply, including replies for other modules and unmatched FSP numbers.
        DataLogger_Fill()
    End Sub
End Class
End Namespace
