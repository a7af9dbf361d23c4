' Decodes replies to module parameter reads, identified by FSP numbers, for the one module this
' form is bound to. It turns their hex payloads into label texts and colours, stored measurement
' fields and interlock-list entries. EvaluateResponseOfReadFSPxx_Event drops replies whose USI and
' module numbers differ from strctModulePosition, then picks a branch by the FSP number. Most
' label updates run only while the environment or water-flow live-view box is checked, while
' supply voltages, Poti thresholds, flow values and interlock entries are updated on their own
' terms. Some branches read back label texts written by earlier replies, so their colours depend
' on which replies arrived before, and DataLogger_Fill runs after every event, matched or not.
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Threading


Imports System.Drawing.Printing

Imports ACU_Controls


Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form

#Region "Module control properties"

#Region "Properties to refresh the interlock list"

    ''' <summary>
    ''' Handles one reply event: e.sData holds the payload as a hex string and e.iFSP names the
    ''' parameter read. Each branch expects a fixed minimum payload length. A shorter string makes
    ''' Substring throw, and non-hex characters make the Convert calls throw; neither is caught
    ''' here.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        ' Replies addressed to any other USI or module change nothing on the form, but they still
        ' reach DataLogger_Fill at the end of the method.
        If (e.iUSINr = strctModulePosition.iUSINr) And (e.iModuleNr = strctModulePosition.iModuleNr) Then
            ' Case expressions are evaluated top to bottom at run time, so
            ' mod_Convert_FSPStringIntoInteger is called for each earlier case until one matches.
            ' An FSP number that matches none falls through with no action.
            Select Case (e.iFSP)

                ' The status word is decoded only while environment live view is checked;
                ' otherwise this reply changes nothing. Example: sData "00B00026" gives 0xB00026,
                ' with bits 23, 21, 20, 5, 2 and 1 set and bits 22 and 8 clear. The labels then
                ' read contactor closed, controller lock inactive, PSS active, controller enabled,
                ' standard mode, tripline OK, module ready and checksum OK.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    'Clearing all set bit in FSP001_ModuleStatus then set the corresponding one
                    If chk_EnvironmentLiveView.Checked Then
                        With Me
                            ' The whole payload is parsed as one unsigned value, so it may hold at
                            ' most 16 hex digits; a longer string overflows UInt64.
                            Dim ulStatus As ULong = Convert.ToUInt64(e.sData, 16)
                            ' Each bit check below sets both the text and the colour of one label,
                            ' green for a set bit and coral for a clear one, so every label is
                            ' fully overwritten on each reply.
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 23) Then              'Main Ccontacter Status
                                Me.lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_MainContactorClosed.Text = "Main contactor closed"
                            Else
                                Me.lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_MainContactorClosed.Text = "Main contactor open"
                            End If
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 22) Then       'External Controller Lock
                                Me.lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                            Else
                                Me.lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                            End If
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 21) Then              'Module Status (PSS Status)
                                Me.lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_PSSActive.Text = "PSS active"
                            Else
                                Me.lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_PSSActive.Text = "PSS inactive"
                            End If
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 20) Then              'Controller enabled
                                Me.lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_ControllerEnable.Text = "Controller enabled"
                            Else
                                Me.lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_ControllerEnable.Text = "Controller locked"
                            End If
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 8) Then              'USI in Highspeed mode
                                Me.lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                            Else
                                Me.lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_USIInHighspeed.Text = "USI in Standard mode"
                            End If
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 5) Then              'No Interlocks
                                Me.lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_NoInterlock.Text = "Tripline OK"
                            Else
                                Me.lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_NoInterlock.Text = "Tripline tripped"
                            End If
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 2) Then              'Module Ready
                                Me.lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_ModuleReady.Text = "Module Ready"
                            Else
                                Me.lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_ModuleReady.Text = "Module not Ready"

                            End If
                            If mod_Functions_CheckIfSpecificBitIsSet(ulStatus, 1) Then              'Checksum of the module
                                Me.lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                                Me.lbl_CheckSum.Text = "Checksum OK"
                            Else
                                Me.lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                                Me.lbl_CheckSum.Text = "Checksum failed"
                            End If
                            ' The nibble value selects the power-supply state text. Values 3, 4
                            ' and 8 show yellow, 5 and 7 show green, and every other listed value
                            ' shows coral. Values 12, 13 and anything not listed fall to Case
                            ' Else. These branches use the framework Color values rather than the
                            ' ProjectWideConstants colours used for the bit labels above.
                            Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulStatus, 16)
                                Case 0      'No Status Readable
                                    .lbl_PowerSupplyStatus.Text = "No Status Readable"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 1      'Waiting for Parameters
                                    .lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 2      'Unit is Switched Off
                                    .lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 3      'Charging Capacitor Bank
                                    .lbl_PowerSupplyStatus.Text = "Charging Capacitor Bank"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                                Case 4      'Switching Unit On
                                    .lbl_PowerSupplyStatus.Text = "Switching Unit On"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                                Case 5      'Unit is On
                                    .lbl_PowerSupplyStatus.Text = "Unit is On"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightGreen

                                Case 6      'Controller Locked
                                    .lbl_PowerSupplyStatus.Text = "Controller Locked"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 7      'Controller Enabled
                                    .lbl_PowerSupplyStatus.Text = "Controller Enabled"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                                Case 8      'Switching Unit Off
                                    .lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                                Case 9      'Controller disabled by software
                                    .lbl_PowerSupplyStatus.Text = "Contr. disab. by Software"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 10     'Controller disabled externally
                                    .lbl_PowerSupplyStatus.Text = "Controller disab. Externally"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 11     'Resetting Interlocks
                                    .lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 14     'Power on Reset
                                    .lbl_PowerSupplyStatus.Text = "Power On Reset"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                Case 15     'Undefined status information
                                    .lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                                ' The text here differs from Case 0 only by a lowercase
                                ' "readable", so that letter is the only visible sign of which
                                ' case was taken.
                                Case Else
                                    .lbl_PowerSupplyStatus.Text = "No Status readable"
                                    .lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                            End Select

                        End With
                    End If

                ' The interlock branch runs regardless of live view. The payload carries two
                ' 40-bit words of 10 hex digits each, pending in characters 0 to 9 and memorized
                ' in 10 to 19, so sData needs at least 20 characters.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")  'Show Interlocks on the interlock window
                    Dim ulPending As ULong
                    Dim ulMemorized As ULong
                    Dim i As Integer

                    ulPending = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    ulMemorized = Convert.ToUInt64(e.sData.Substring(10, 10), 16)

                    ' Bit i of each word goes to interlock index i for all 40 entries. The call
                    ' takes the memorized flag before the pending flag, the reverse of the parsing
                    ' order above. Example: ulPending = &H0000000001 and ulMemorized =
                    ' &H0000000003 mark interlock 0 as pending and memorized, and interlock 1 as
                    ' memorized only.
                    For i = 0 To 39
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i, Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulMemorized, i _
                                                                                        )), Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulPending, i)))
                    Next

                    ' The list is redrawn once, after all 40 entries have been written, rather
                    ' than once per entry.
                    InterlocklistControl.RefreshInterlockList()

                ' The entire payload is read as one hex number, and only bits 0 to 39 are passed
                ' on; any higher bits are ignored.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")  'Evaluate Interlocks enabled by the Hardware-Jumpers. This interlock status bits shall be used to fill the corresponding interlock bit in the interlock list
                    Dim ulInterlocksEnabledByHWJumper As ULong
                    Dim i As Integer

                    ulInterlocksEnabledByHWJumper = Convert.ToUInt64(e.sData, 16)

                    For i = 0 To 39
                        InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(i, mod_Functions_CheckIfSpecificBitIsSet(ulInterlocksEnabledByHWJumper, i))
                    Next

                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    'Evaluating the "ModuleSerialNumber" of the Environments Modules. Such data hasn't to be forwarded to the the corresponding PS-ControllerModule

                    Dim sExtensionModuleSN As String = e.sData.Substring(4, 8)
                    ' Each serial number is 8 characters taken at a 12-character stride from
                    ' offset 4 (4, 16, 28 … 76), so the 4 characters before each one are skipped
                    ' and sData needs at least 84 characters. The comparator serials arrive in
                    ' descending order, number 5 first.
                    Dim sComparatorModuleSN5 As String = e.sData.Substring(16, 8)
                    Dim sComparatorModuleSN4 As String = e.sData.Substring(28, 8)
                    Dim sComparatorModuleSN3 As String = e.sData.Substring(40, 8)
                    Dim sComparatorModuleSN2 As String = e.sData.Substring(52, 8)
                    Dim sComparatorModuleSN1 As String = e.sData.Substring(64, 8)
                    Dim sICMSN As String = e.sData.Substring(76, 8)

                    ' The serial numbers are shown and checked only during environment live view.
                    ' A read value that differs from its expected textbox turns its label coral.
                    If chk_EnvironmentLiveView.Checked Then
                        Me.lbl_ExtensionModuleSN.Text = sExtensionModuleSN
                        Me.lbl_ComparatorModuleReadSN5.Text = sComparatorModuleSN5
                        Me.lbl_ComparatorModuleReadSN4.Text = sComparatorModuleSN4
                        Me.lbl_ComparatorModuleReadSN3.Text = sComparatorModuleSN3
                        Me.lbl_ComparatorModuleReadSN2.Text = sComparatorModuleSN2
                        Me.lbl_ComparatorModuleReadSN1.Text = sComparatorModuleSN1
                        Me.lbl_ICM_SN.Text = sICMSN


                        Dim i As Integer
                        For i = 0 To 4
                            ' The five comparator textbox and label pairs are found by name in
                            ' TabEnvironmentData.Controls, so they must sit directly in that tab.
                            ' A missing name makes the lookup return Nothing, and the Text access
                            ' then throws. The comparison is an exact, case-sensitive string match
                            ' against the label filled just above.
                            If CType(Me.TabEnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" + (i + 1).ToString("0")), TextBox).Text = CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" + (i + 1).ToString("0")), Label).Text Then
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" + (i + 1).ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                            Else
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" + (i + 1).ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                            End If
                        Next i

                        If Me.lbl_ExtensionModuleSN.Text = Me.tbo_ExpectedExtensionModuleSN.Text Then
                            Me.lbl_ExtensionModuleSN.BackColor = ProjectWideConstants.cColorLightGreen
                        Else
                            Me.lbl_ExtensionModuleSN.BackColor = ProjectWideConstants.cColorLightCoral
                        End If

                        If Me.lbl_ICM_SN.Text = Me.tbo_ExpectedICM_SN.Text Then
                            Me.lbl_ICM_SN.BackColor = ProjectWideConstants.cColorLightGreen
                        Else
                            Me.lbl_ICM_SN.BackColor = ProjectWideConstants.cColorLightCoral
                        End If
                    End If

                    ' This check sits outside the live-view condition, so the extension option
                    ' controls follow every serial-number reply. A read of "00000000" hides them
                    ' and any other value shows them.
                    If sExtensionModuleSN <> "00000000" Then
                        lbl_OptExt_LstOpt.Visible = True
                        CType(muxc_OptExtD14_OptSigSel, Control).Visible = True
                    Else
                        lbl_OptExt_LstOpt.Visible = False
                        CType(muxc_OptExtD14_OptSigSel, Control).Visible = False
                    End If


                ' The three masks are 40-bit words of 10 hex digits each, at offsets 0, 10 and 20,
                ' so sData needs at least 30 characters. This branch runs without any live-view
                ' condition and does not redraw the interlock list.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    Dim ulIEN As ULong
                    Dim ulIMNDEn As ULong
                    Dim ulIPNDEn As ULong
                    Dim i As Integer

                    ulIEN = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    ulIMNDEn = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    ulIPNDEn = Convert.ToUInt64(e.sData.Substring(20, 10), 16)

                    ' Each entry is updated read-modify-write: the index is selected, the stored
                    ' entry is loaded, three flags are overwritten and the entry is copied back.
                    ' Setting the flags before the read would let the loaded data overwrite them,
                    ' and without the copy the list would keep its old flags. Entries are
                    ' independent, so the downward loop order has no effect on the result.
                    For i = 39 To 0 Step -1
                        InterlocklistControl.piInterlockBitIndex = i
                        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                        InterlocklistControl.pbInterlockConditionallyEnabled = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulIEN, i))
                        ' The two capture flags are inverted, so a set mask bit clears the flag.
                        ' Example: with ulIMNDEn bit 3 set and ulIPNDEn bit 3 clear, entry 3 gets
                        ' pbCaptureMemorizedInterlock False and pbCapturePendingInterlock True.
                        InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(ulIMNDEn, i)
                        InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(ulIPNDEn, i)
                        InterlocklistControl.CopyInterlockIntoInterlockList()
                    Next i

                ' Supply voltages are stored in form fields on every reply, so DataLogger_Fill at
                ' the end sees current values even with live view off; only the labels depend on
                ' the checkbox. Each value is a 4-digit hex word read as signed 16-bit, so "FFFF"
                ' gives -1, not 65535.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Example: "4000" is 16384, and 16384 × 0.00030517578125 gives 5.0. The two 12
                    ' V channels are also multiplied by 1.524, so "1000" there gives 1.25 × 1.524
                    ' = 1.905.
                    dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125)
                    dModuleAnalogPowerNeg12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 1.524
                    dModuleAnalogPowerPos12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 1.524

                    ' Characters 12 to 15 are skipped and the digital supplies start at offset 16,
                    ' so sData needs at least 32 characters.
                    dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)


                    ' Labels show two decimals. Each colour comes from comparing the value with
                    ' its cdMax and cdMin limits, so changing a limit constant changes only the
                    ' colour, never the stored value.
                    If Me.chk_EnvironmentLiveView.Checked Then
                        Me.lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") + "V"
                        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") + "V"
                        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") + "V"
                        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") + "V"
                        ' The arguments are the value, the upper limit, the lower limit, then the
                        ' two colours.
                        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") + "V"
                        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") + "V"
                        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") + "V"
                        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    End If


                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    'Storing Poti-Values of the RapidIO-Link in the comparator data field of the interlock list.
                    'The poti-values of the hardware have a 0.00 .. +10.00 V Range. The comparator has a - to + 10.00V range.

                    Dim i As Integer
                    'Reading pos. and neg. Poti-Values into the comparator module data

                    For i = 0 To 4
                        ' Each comparator module uses 8 characters, with the negative threshold at
                        ' i × 8 and the positive at i × 8 + 4, so sData needs 40 characters. The
                        ' fifth module (index 4) has no negative value: characters 32 to 35 are
                        ' ignored and its dNegAdjustedThresholdValue keeps its previous value.
                        ' Example: "2000" is 8192, and 8192 × 0.000335693359375 gives 2.75. The
                        ' thresholds are stored whether or not live view is checked.
                        If i < 4 Then
                            strctComparatorModule(i).dNegAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8, 4), 16) * 0.000335693359375)
                        End If
                        strctComparatorModule(i).dPosAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8 + 4, 4), 16) * 0.000335693359375)
                    Next i

                    If Me.chk_EnvironmentLiveView.Checked Then
                        ' Interlock bits 0 to 8 hold the comparator set values. Even bit i is the
                        ' positive threshold of module i / 2 + 1, and odd bit i is the negative
                        ' threshold of module (i - 1) / 2 + 1. For i = 7 the target is
                        ' lbl_ComparatorModuleSetNegThresholdValue4, and for i = 8 it is
                        ' lbl_ComparatorModuleSetPosThresholdValue5. In VB, i / 2 is
                        ' floating-point division, which is exact for every case listed.
                        For i = 0 To 8
                            Select Case i
                                Case 0, 2, 4, 6, 8
                                    CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" + Convert.ToInt32(i / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(i).ToString("0.00") + "V"

                                Case 1, 3, 5, 7
                                    CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" + Convert.ToInt32((i - 1) / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(i).ToString("0.00") + "V"

                            End Select
                        Next i

                        'Copying the pos and neg thresh value into the adjusted threshold values, here done with the feedback from the POTI
                        For i = 0 To 39
                            ' The same bit mapping writes the adjusted thresholds back as actual
                            ' values. Only indices 0 to 8 match a case, so the other 31 passes do
                            ' nothing.
                            Select Case i
                                Case 0, 2, 4, 6, 8
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(Convert.ToInt32(i / 2)).dPosAdjustedThresholdValue)

                                Case 1, 3, 5, 7
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(Convert.ToInt32((i - 1) / 2)).dNegAdjustedThresholdValue)
                            End Select
                        Next i

                        'Refresh setvalue information in the interlock list
                        InterlocklistControl.RefreshInterlockList()

                        ' These colour checks parse the set-value labels filled by the loop above,
                        ' so that loop must run first. Only modules 0 to 3 get a
                        ' negative-threshold label.
                        For i = 0 To 4
                            If i < 4 Then
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + (i + 1).ToString("0")), Label).Text = strctComparatorModule(i).dNegAdjustedThresholdValue.ToString("0.00") + "V"
                                ' The limits come from CalcToleranceBandOfAccuracy, which gets the
                                ' set value and the tbo_FieldToleranceBand text. The result with
                                ' False goes in the upper-limit position and the result with True
                                ' in the lower one. Editing the tolerance textbox therefore
                                ' changes the colours on the next reply.
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(i).dNegAdjustedThresholdValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" + (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" + (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            End If
                            CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + (i + 1).ToString("0")), Label).Text = strctComparatorModule(i).dPosAdjustedThresholdValue.ToString("0.00") + "V"
                            CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(i).dPosAdjustedThresholdValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" + (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" + (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(Me.tbo_FieldToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Next i

                    End If

                    'Refresh setvalue information in the interlock list
                    If InterlocklistControl.pbchk_LiveView_Checked Then

                        ' This pass depends on the interlock list's own live view, not the
                        ' environment one. When both boxes are checked, the actual values are
                        ' written and the list is redrawn twice per reply.
                        For i = 0 To 39
                            Select Case i
                                Case 0, 2, 4, 6, 8
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(Convert.ToInt32(i / 2)).dPosAdjustedThresholdValue)

                                Case 1, 3, 5, 7
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(Convert.ToInt32((i - 1) / 2)).dNegAdjustedThresholdValue)
                            End Select
                        Next i

                        InterlocklistControl.RefreshInterlockList()

                    End If

                ' Measured values are decoded, shown and stored only while environment live view
                ' is checked; otherwise the filtered and direct values in strctComparatorModule
                ' keep their last values. The colour limits are parsed from the threshold labels
                ' filled by the FSP051 branch, so they reflect the last Poti reply, or whatever
                ' those labels held before one arrived.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    Dim i As Integer
                    Dim dMeasuredValue As Double

                    'this function stores the actual comparator value in lbl_ComparatorModuleFilterValue#.Text between the length of the pos and neg thresh value
                    ' In the comparator list, three values are recorded:
                    '   - Comparator-Setvalue
                    '   - Comparator-Actualvalue of the Filter and
                    '   - Comparator-Actualvalue of the direct reading

                    If Me.chk_EnvironmentLiveView.Checked Then
                        ' Each module occupies 8 characters, filtered value at i × 8 and direct
                        ' value at i × 8 + 4. Both are signed 16-bit with the same scale as the
                        ' Poti values, and sData needs at least 40 characters.
                        For i = 0 To 4
                            'Reading Filtered Measured Value and filling Value to the corresponding Label
                            dMeasuredValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8, 4), 16) * 0.000335693359375)

                            CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" + (i + 1).ToString("0")), Label).Text = dMeasuredValue.ToString("0.00") + "V"
                            strctComparatorModule(i).dFilteredMeasuredValue = dMeasuredValue
                            If i < 4 Then
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" + (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasuredValue, mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + (i + 1).ToString("0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Else
                                ' The fifth module has no negative-threshold label, so the lower
                                ' limit is fixed at -11.0. -32768 × 0.000335693359375 is exactly
                                ' -11.0, the lowest value this decoding can produce.
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" + (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasuredValue, mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + (i + 1).ToString("0")), Label).Text), -(11.0), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            End If

                            'Reading Direct Measured Value and filling Value to the corresponding Label
                            dMeasuredValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(i * 8 + 4, 4), 16) * 0.000335693359375)
                            ' The direct value reuses dMeasuredValue, so the filtered value must
                            ' already be displayed and stored in strctComparatorModule before this
                            ' line overwrites it.
                            CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" + (i + 1).ToString("0")), Label).Text = dMeasuredValue.ToString("0.00") + "V"
                            strctComparatorModule(i).dDirectMeasuredValue = dMeasuredValue
                            If i < 4 Then
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" + (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasuredValue, mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + (i + 1).ToString("0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Else
                                CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" + (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasuredValue, mod_Convert_StringToDouble(CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + (i + 1).ToString("0")), Label).Text), -(11.0), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            End If
                        Next i
                    End If


                ' Each temperature is one byte (2 hex digits) at offsets 2, 4 and 6, and the first
                ' two characters are skipped. Two hex digits cannot reach the Int16 sign bit, so
                ' values run 0 to 255 with no negatives; "1E" becomes 30. The temperatures live
                ' only in locals, so nothing outlasts the event except the label text.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    'Storing Module temperature values into their corresponding lables
                    Dim dEnvironmentTemp As Double
                    Dim dFPGATemp As Double
                    Dim dRegulatorTemp As Double

                    dEnvironmentTemp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                    dFPGATemp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                    dRegulatorTemp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))

                    ' The "00" format pads single digits, so a reading of 5 shows as "05°C".
                    ' Colours compare against the cdMin and cdMax temperature limits.
                    If Me.chk_EnvironmentLiveView.Checked Then
                        Me.lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemp.ToString("00") + ("°C")
                        Me.lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemp, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_FPGATemperatureValue.Text = dFPGATemp.ToString("00") + ("°C")
                        Me.lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dFPGATemp, cdMaxFPGATemperatureValue, cdMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_RegulatorTemperatureValue.Text = dRegulatorTemp.ToString("00") + ("°C")
                        Me.lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dRegulatorTemp, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If

                ' Four 16-bit words at offsets 2, 6, 10 and 14 fill dExtTempSensor from index 3
                ' down to 0, so the first word belongs to sensor D and the last to sensor A. Each
                ' word is signed, so one above "7FFF" gives a negative temperature. Example:
                ' "0C80" is 3200, and 3200 × 0.007781982421875 ≈ 24.902, shown as "24.9°C". The
                ' array is filled regardless of live view.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP066_ADT7410Temperatures")
                    'Storing Module temperature values into their corresponding lables
                    dExtTempSensor(3) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 4), 16) * 0.007781982421875)
                    dExtTempSensor(2) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 4), 16) * 0.007781982421875)
                    dExtTempSensor(1) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(10, 4), 16) * 0.007781982421875)
                    dExtTempSensor(0) = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(14, 4), 16) * 0.007781982421875)

                    If Me.chk_EnvironmentLiveView.Checked Then
                        Me.lbl_ExtTempSensor_D.Text = dExtTempSensor(3).ToString("0.0") + ("°C")
                        Me.lbl_ExtTempSensor_C.Text = dExtTempSensor(2).ToString("0.0") + ("°C")
                        Me.lbl_ExtTempSensor_B.Text = dExtTempSensor(1).ToString("0.0") + ("°C")
                        Me.lbl_ExtTempSensor_A.Text = dExtTempSensor(0).ToString("0.0") + ("°C")

                    End If

                ' Each 6-digit hex value gets "00" appended, making an 8-digit word that
                ' Convert.ToInt32 reads as signed 32-bit. The 24-bit value keeps its sign and is
                ' multiplied by 256 before mod_Convert_IntegerToDouble32BitScale converts it.
                ' Example: "000001" becomes "00000100" = 256, and "FFFFFF" becomes "FFFFFF00" =
                ' -256. Values sit at offsets 0 to 48, so sData needs 54 characters, and no
                ' live-view condition applies.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                    'Transfer the Data-Values of the Control module #1 into the corresponding muxc or digc
                    mmc_Adder1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    mmc_Adder1.chk_ExpandControl_DoWork()

                    muxc_Adder1Summand2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                    muxc_Adder1Summand2.chk_ExpandControl_DoWork()


                    muxc_Adder1Summand1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                    muxc_Adder1Summand1.chk_ExpandControl_DoWork()

                    ' All three PI outputs are assigned before this controller's single
                    ' chk_ExpandControl_DoWork call, so that call sees a complete set of values.
                    picc_PIController1.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))
                    picc_PIController1.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                    picc_PIController1.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))
                    picc_PIController1.chk_ExpandControl_DoWork()

                    dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) + "00", 16))
                    dmc_DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                    muxc_ActualValueC1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) + "00", 16))
                    muxc_ActualValueC1.chk_ExpandControl_DoWork()

                    muxc_SetValueC1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) + "00", 16))
                    muxc_SetValueC1.chk_ExpandControl_DoWork()


                ' Uses the same 24-bit decoding as the controller 1 branch, with values at offsets
                ' 0 to 30, so sData needs 36 characters.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                    'Transfer the Data-Values of the Control module #2 into the corresponding muxc or digc
                    picc_PIController2.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    picc_PIController2.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                    picc_PIController2.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                    picc_PIController2.chk_ExpandControl_DoWork()

                    dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))
                    dmc_DifferenceMultiplierControl2.chk_ExpandControl_DoWork()

                    muxc_ActualValueC2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                    muxc_ActualValueC2.chk_ExpandControl_DoWork()

                    muxc_SetValueC2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))
                    muxc_SetValueC2.chk_ExpandControl_DoWork()

                ' Uses the same 24-bit decoding, with four values at offsets 0 to 18, so sData
                ' needs 24 characters.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP099_UdCorrectionValues")
                    'Transfer the Data-Values of the Control module #1 into the corresponding muxc or digc
                    muxc_PWMSetValue_0.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    muxc_PWMSetValue_0.chk_ExpandControl_DoWork()

                    udcc_UdCorrectionControl0.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                    udcc_UdCorrectionControl0.chk_ExpandControl_DoWork()

                    muxc_UdCorrection_0_CtrlValue.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                    muxc_UdCorrection_0_CtrlValue.chk_ExpandControl_DoWork()

                    muxc_UdCorrection_0_ActualValue.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))
                    muxc_UdCorrection_0_ActualValue.chk_ExpandControl_DoWork()

                ' Both flow channels are computed on every reply; the water-flow live-view box
                ' decides only whether they are shown.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us")

                    ' Declared with upper bound 2, so it has three entries, but only indices 0 and
                    ' 1 are filled and read.
                    Dim dFlowValue(2) As Double      'Already calculated, measured water flow value in ml/s
                    'Calculating the measured flow value in ml/s based on the InverseTimePeriodBetweenTowPulses out of MRC
                    Dim i As Integer
                    For i = 0 To 1
                        ' The two 6-digit words arrive in reverse order. Channel 0
                        ' (WaterMeasurementControl01) reads offset 6 and channel 1
                        ' (WaterMeasurementControl02) reads offset 0, so sData needs 12
                        ' characters.
                        Dim sInverseTimePeriodBetweenTowPulses As String = e.sData.Substring((1 - i) * 6, 6)
                        ' Six hex digits parsed as Int64 are always non-negative, from 0 to
                        ' 16777215.
                        Dim ulInverseTimePeriodBetweenTowPulses As Int64 = Convert.ToInt64(sInverseTimePeriodBetweenTowPulses, 16)

                        ' The flow value is computed by the channel's own measurement control,
                        ' found by name in TabWaterFlowConfiguration.Controls, so both controls
                        ' must sit directly on that tab. The value is computed even with live view
                        ' off, because the interlock update below may still need it.
                        dFlowValue(i) = CType(Me.TabWaterFlowConfiguration.Controls("WaterMeasurementControl" + (i + 1).ToString("00")), WaterMeasurementControl).f_dCalcFlowValue(ulInverseTimePeriodBetweenTowPulses)
                        If Me.chk_WaterFlowLiveView.Checked Then
                            CType(Me.TabWaterFlowConfiguration.Controls("WaterMeasurementControl" + (i + 1).ToString("00")), WaterMeasurementControl).pdValueToBeShownInLiveView = dFlowValue(i)
                            CType(Me.TabWaterFlowConfiguration.Controls("WaterMeasurementControl" + (i + 1).ToString("00")), WaterMeasurementControl).chk_ExpandControl_DoWork()
                        End If
                    Next i

                    'Writing Values of FlowMeasurement-Modules into the Interlock List-Comparator FOR UPDATING the comparator list. In case of reading values from the interlocklist
                    'the pbChk_LiveView_Checked as conditiong must not be checked.
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        ' Only interlock indices 28 and 29 receive flow values, channel 0 then
                        ' channel 1, because iSensorChannelNumber advances once per matching
                        ' index. Widening that range would read unfilled or nonexistent entries of
                        ' dFlowValue.
                        Dim iSensorChannelNumber As Integer = 0
                        Dim iInterlockBitIndex As Integer
                        For iInterlockBitIndex = 0 To 39
                            If iInterlockBitIndex >= 28 And iInterlockBitIndex < 30 Then
                                InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iInterlockBitIndex, dFlowValue(iSensorChannelNumber))
                                iSensorChannelNumber += 1
                            End If
                        Next iInterlockBitIndex

                        ' Redrawn once, after both flow values are written.
                        InterlocklistControl.RefreshInterlockList()

                    End If


                ' The same 6-digit word at offset 0 drives both the valve multiplexer and the
                ' valve control, decoded like the controller values, so both always show the same
                ' number.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP103_WaterValveMuxValue")
                    'Transfer the Data-Values of the Control module #1 into the corresponding muxc or digc
                    muxc_WaterValve.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    muxc_WaterValve.chk_ExpandControl_DoWork()

                    wvc_WaterValveControl.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                    wvc_WaterValveControl.chk_ExpandControl_DoWork()

            End Select
        End If

        'Refresh environment data
        DataLogger_Fill()

    End Sub

#End Region

#End Region

End Class
End Namespace
