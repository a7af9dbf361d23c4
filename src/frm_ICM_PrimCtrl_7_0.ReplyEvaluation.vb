' Turns replies from one module into display state, stored values and interlock-list entries, and
' queues the read requests the data logger needs. DataLogger_RecordData queues "RD" requests for
' the FSP blocks behind each logger channel this form owns. The answers come back through
' EvaluateResponseOfReadFSPxx_Event, which keeps only events whose USI and module numbers equal
' strctModulePosition and dispatches on the FSP number. Each branch cuts the hex string in e.sData
' into fixed-width fields, scales them and stores them, and most refresh labels only while the
' matching live-view box is checked. Some replies build on earlier ones: FSP052 colours against
' labels filled by FSP051, and FSP096 only touches SPI channels that FSP106 marked as available.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
	Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Queues read requests so that the reply handler below keeps the logger values fresh. Slots 1
    ''' to 20 of FriendGlobal_strctDataLogger are scanned, so index 0 is never visited. A slot
    ''' counts when it is in use and its owner string is contained in this form's Name. The channel
    ''' name then picks the request by substring. The first key that matches wins, and two slots
    ''' that map to the same block queue the same request twice.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)
        ' request data for all logger channels used by this form
        If ProjectWideVariables.bDataLoggerCapturesData Then
            ' Both flags must be set; if either is False, nothing is sent.
            If ProjectWideVariables.bFT_DeviceOpen Then

                For iCount As Integer = 1 To 20
                    ' And evaluates both operands. The owner test uses Contains, so a form whose
                    ' Name includes another form's owner string also claims that slot.
                    If FriendGlobal_strctDataLogger(iCount).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iCount).sDLChannelInUseByThisForm) Then
                        ' String.Contains is ordinal and case-sensitive. "supply" must appear in
                        ' lower case in the channel name, while the other keys must match the
                        ' capitalisation written here.
                        If FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' A comparator channel needs both the threshold block and the
                            ' measured-value block, so two requests are queued. Their replies are
                            ' handled by the FSP051 and FSP052 branches.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Temperature") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Controller3") Then
                            ' Controller3 is tested before the Controller1 and Controller2 keys.
                            ' None of these keys contains another, so the order only decides the
                            ' outcome for a name that holds two keys.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_3_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Controller1") Or FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Adder1") Then
                            ' Adder channels use the same block as controller 1, because the
                            ' FSP079 reply also carries the adder and summand values, as its
                            ' handler below shows.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Controller2") Or FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Adder2") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' The water flow reply is decoded below into the on-board and SPI hub
                            ' flow values.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next iCount
            End If
        End If

    End Sub

    ''' <summary>
    ''' All module replies arrive here, and only those for this form's USI and module reach the
    ''' Select Case. e.sData is a hex string whose layout is fixed per FSP, and each branch slices
    ''' it with Substring. A reply shorter than its branch expects raises
    ''' ArgumentOutOfRangeException, and a non-hex digit raises FormatException; neither is caught
    ''' here. After the Select, DataLogger_Fill runs on every event, including events for other
    ''' modules.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        'This sub Is fired when a module sends a resposne. We filter out the responses for the respective Module and
        'handle the incoming data individually for the UserControls/Forms related with it.


        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then 'We are only interested in the events related to our module, therefore we check if the events USI/Module# And our USI/Module# are the same

            ' VB tests each Case expression in order until one equals e.iFSP, so the
            ' string-to-number conversion runs for every earlier case on each reply. An FSP that
            ' has no Case passes through without effect.
            Select Case e.iFSP 'The event contains the sender summary (USI/Module) and the FSP. We filter the interesting FSPs out.
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")

                    ' Status bits are only decoded while the environment live view is checked.
                    ' Otherwise the reply is dropped and the labels keep their previous text and
                    ' colour.
                    If chk_EnvironmentLiveView.Checked Then

                        ' The whole reply is parsed as one unsigned hex number, so it must be at
                        ' most 16 hex digits. Each flag below is read from it by bit index.
                        Dim iData As ULong = Convert.ToUInt64(e.sData, 16)

                        'ControllerStati
                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 23) Then 'ControllerFwd
                            ' Each of the eight flag blocks shows green when its bit is set and
                            ' coral when it is clear. The blocks are independent of each other, so
                            ' their order carries no meaning.
                            lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 22) Then 'Ext Controllerlock
                            lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                        Else
                            lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 21) Then 'PPSActive
                            lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 20) Then 'ControllerEnable
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 8) Then 'USI in Highspeed mode
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If

                        ' When this bit is set the tripline is reported as intact; when it is
                        ' clear the label shows tripped.
                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 5) Then 'NoInterlock
                            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_NoInterlock.Text = "Tripline OK"
                        Else
                            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_NoInterlock.Text = "Tripline tripped"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 2) Then 'ModuleReadyStatus
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iData, 1) Then 'CheckSum
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If

                        'internal status
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(iData, 16) 'Evaluate the Module01Status
                            ' The nibble selected with argument 16 gives a status code from 0 to
                            ' 15. For example, a nibble value of 5 shows "Unit is On" on green.
                            ' Codes 12 and 13 have no case of their own, so like code 0 they show
                            ' "No Status readable" on coral. Yellow marks the transitional codes
                            ' 3, 4 and 8. These cases use System.Drawing colours rather than the
                            ' ProjectWideConstants colours used above, so changing those constants
                            ' leaves this label unaffected.
                            Case 0 'no status readable
                                lbl_PowerSupplyStatus.Text = "No Status Readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 1 'waiting for parameters
                                lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 2 'unit is switched off
                                lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 3 'charging capacitor bank
                                lbl_PowerSupplyStatus.Text = "Charging Capacitor Bank"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 4 'changing relay state
                                lbl_PowerSupplyStatus.Text = "Switching Unit On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 5 'unit is switched
                                lbl_PowerSupplyStatus.Text = "Unit is On"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 6 'controller locked
                                lbl_PowerSupplyStatus.Text = "Controller Locked"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 7 'controller enabled
                                lbl_PowerSupplyStatus.Text = "Controller Enabled"
                                lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 8 'switching unit off
                                lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                                lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 9 'controller disabled by software
                                lbl_PowerSupplyStatus.Text = "Contr. disab. by Software"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 10 'state controller not enabled
                                lbl_PowerSupplyStatus.Text = "Controller disab. Externally"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 11 'resetting interlocks
                                lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 14 'Power On Reset
                                lbl_PowerSupplyStatus.Text = "Power On Reset"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 15 'Undefined Status Information
                                lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case Else
                                lbl_PowerSupplyStatus.Text = "No Status readable"
                                lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                        End Select
                    End If

                ' The reply holds two 40-bit fields of 10 hex digits each, so it needs at least 20
                ' digits. The first field goes to the write method's third argument and the second
                ' field to its second argument, for bits 0 to 39. Unlike most branches, this one
                ' runs whatever the live-view state.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    Dim iDataStage As ULong = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                    Dim iDataPend As ULong = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                    ' All 40 per-bit writes happen first, followed by one RefreshInterlockList, so
                    ' the list is refreshed once per reply rather than once per bit.
                    For iBit As Integer = 0 To 39
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iBit, Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(iDataPend, iBit)), Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(iDataStage, iBit)))
                    Next
                    InterlocklistControl.RefreshInterlockList()

                ' One hex number whose bits 0 to 39 give each interlock's hardware-jumper armed
                ' state. Bits above 39 are ignored.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    Dim iData As ULong = Convert.ToUInt64(e.sData, 16)
                    For iBit As Integer = 0 To 39
                        InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(iBit, mod_Functions_CheckIfSpecificBitIsSet(iData, iBit))
                    Next
                    InterlocklistControl.RefreshInterlockList()

                ' Each serial number is 8 hex digits, one at offset 4 and one at offset 16; digits
                ' 0 to 3 and 12 to 15 are not used. The comparison with the expected text boxes is
                ' an exact string match, so letter case and leading zeros must agree.
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    Dim strExtensionModuleSN As String = e.sData.Substring(4, 8)
                    Dim strICMSN As String = e.sData.Substring(16, 8)

                    If chk_EnvironmentLiveView.Checked = True Then
                        lbl_ExtensionModuleReadSN.Text = e.sData.Substring(4, 8)
                        lbl_ICMReadSN.Text = e.sData.Substring(16, 8)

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

                    ' This runs whatever the live-view state. An extension serial of all zeros
                    ' hides the optional signal selector and its label, and any other value shows
                    ' them.
                    If strExtensionModuleSN <> "00000000" Then
                        'label
                        lbl_OptExtD14_OptSigSel.Visible = True
                        'multiplxer control
                        DirectCast(muxc_OptExtD14_OptSigSel, Control).Visible = True
                    Else
                        'label
                        lbl_OptExtD14_OptSigSel.Visible = False
                        'multiplxer control
                        DirectCast(muxc_OptExtD14_OptSigSel, Control).Visible = False
                    End If


                ' The reply holds three 40-bit fields, 30 hex digits in all. Unlike FSP004, each
                ' entry is first selected and read, then three of its properties are set, and then
                ' it is copied back into the list.
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    Dim iDataArm As ULong = Convert.ToUInt64(e.sData.Substring(0, 10), 16) 'First 10 digits of response contains the Interlock armed status
                    Dim iDataMem As ULong = Convert.ToUInt64(e.sData.Substring(10, 10), 16)  'Second 10 digits of response contains the Interlock not memorized status
                    Dim iDataPen As ULong = Convert.ToUInt64(e.sData.Substring(20, 10), 16)  'Third 10 digits of response contains the Interlock not pending status

                    For iBit As Integer = 39 To 0 Step -1 'Interlockbits in interlocklist go from 39 to 0 however through USB they are send 0 to 39. Thats why we have to invert the looping direction
                        ' The index selects the entry for both the read and the copy that follow.
                        ' The three flags are assigned between the read and the copy.
                        InterlocklistControl.piInterlockBitIndex = iBit
                        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                        InterlocklistControl.pbInterlockConditionallyEnabled = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(iDataArm, iBit)) 'Save information into table
                        ' A set bit in the not-memorized field means capture is off, hence the
                        ' Not. For example, bit 3 set leaves pbCaptureMemorizedInterlock False for
                        ' interlock 3.
                        InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(iDataMem, iBit)  'Filter the status of the bit (memorized / not memorized) or...
                        InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(iDataPen, iBit)  'Filter the status of the bit (pending / not pending)
                        InterlocklistControl.CopyInterlockIntoInterlockList() 'Write Interlock conditional enable status plus capture status into interlocklist
                    Next

                ' Each rail is a signed 16-bit value of 4 hex digits, multiplied by
                ' 0.00030517578125. For example, 0x2000 = 8192 gives 2.5 V, and 0xE000 = -8192
                ' gives -2.5 V. Digits 12 to 15 are skipped. The fields are set on every reply;
                ' only the labels depend on the live view.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")

                    ' group: analog power rails
                    dModuleAnalogPowerPos2_75V = Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125
                    ' The two 12 V rails get an extra factor of 1.524. For example, 0xD000 =
                    ' -12288 gives -3.75 before the factor and about -5.715 V after it.
                    dModuleAnalogPowerNeg12_0V = Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125 * 1.524
                    dModuleAnalogPowerPos12_0V = Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125 * 1.524


                    ' group: digital power rails
                    dModuleDigitalPowerPos5_0V = Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos3_3V = Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos2_5V = Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos1_2V = Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125

                    ' Each label shows two decimals and an "V" suffix. Its colour comes from
                    ' mod_Functions_CheckValueSetColor, which is given the rail's max constant and
                    ' min constant followed by the coral and green colours.
                    If chk_EnvironmentLiveView.Checked = True Then

                        lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    End If

                ' Five comparators take 8 hex digits each, so the reply needs 40 digits. Both
                ' thresholds are signed and scaled by 0.000335693359375; for example, 0x1000 =
                ' 4096 gives 1.375 V. For the fifth comparator (i = 4) only the positive half is
                ' read, so its dNegAdjustedThresholdValue keeps its previous value. The thresholds
                ' are stored on every reply; the updates below depend on two different live-view
                ' flags.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")

                    ' ---------- Set the threshold values ----------
                    For i As Integer = 0 To 4
                        ' negative and positive threshold value of a comparator are in the same string
                        ' the lenght of the comparator threshold string is fixed (32 bit / 8 hex digits) -> i * 8 (e.g. first comparator (i = 0) string start at 0 * 8) 
                        ' first 4 digits negative value
                        If i < 4 Then strctComparatorModule(i).dNegAdjustedThresholdValue = Convert.ToInt16(e.sData.Substring(i * 8, 4), 16) * 0.000335693359375

                        ' last 4 digits positive value
                        ' the lenght of the comparator threshold string is fixed (32 bit / 8 hex digits) -> i * 8 (e.g. first comparator (i = 0) string start at 0 * 8) plus start digit of range (5.digit = 4)
                        strctComparatorModule(i).dPosAdjustedThresholdValue = Convert.ToInt16(e.sData.Substring(i * 8 + 4, 4), 16) * 0.000335693359375
                    Next

                    ' Three steps run in a fixed order. First the set-value labels are filled from
                    ' the interlock list. Then the measured thresholds are written into the list.
                    ' Finally the measured-threshold labels are coloured against tolerance bands
                    ' computed from the set-value labels filled in the first step.
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' write threshold set values into interlocklist
                        For iBit As Integer = 0 To 8 ' comparator with no module attachted has no threshold assigned. we look only at modules with a threshold value
                            ' Interlock bits alternate between positive and negative thresholds.
                            ' An even bit n fills the positive label of comparator n/2 + 1, and an
                            ' odd bit n fills the negative label of comparator (n - 1)/2 + 1. For
                            ' example, bit 6 goes to positive label 4, bit 7 to negative label 4,
                            ' and bit 8 to positive label 5. In VB, / is floating division, but
                            ' for these bits the result is whole, so Convert.ToInt32 does no
                            ' rounding.
                            Select Case iBit
                                Case 0, 2, 4, 6, 8
                                    DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & Convert.ToInt32(iBit / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(iBit).ToString("0.00") & "V"

                                Case 1, 3, 5, 7
                                    DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & Convert.ToInt32((iBit - 1) / 2 + 1).ToString("0")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(iBit).ToString("0.00") & "V"
                            End Select
                        Next

                        ' write threshold actual values into interlocklist
                        For iBit As Integer = 0 To 39
                            ' write scaled values into interlocklist. values will be shown as earliest when the analogrange uMof the interlock is determined    
                            ' we look at the interlocks bits 0 to 8, as long as the interlocks are containing the values from the comparator modules
                            ' get the values from the dedicated comparator and not the names of the interlocks
                            Select Case iBit
                                ' The mapping is the same as above, but against the zero-based
                                ' strctComparatorModule array, so bit 8 takes comparator 4's
                                ' positive threshold. Bits 9 to 39 match no case and are not
                                ' written.
                                Case 0, 2, 4, 6, 8
                                    ' the values of the even FSP051 stringsare attachted to the positive threshold of the comparator module
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iBit, strctComparatorModule(Convert.ToInt32(iBit / 2)).dPosAdjustedThresholdValue)

                                Case 1, 3, 5, 7
                                    ' the values of the un-even FSP051 string are attachted to the negative threshold of the comaparator module
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iBit, strctComparatorModule(Convert.ToInt32((iBit - 1) / 2)).dNegAdjustedThresholdValue)

                            End Select
                        Next
                        InterlocklistControl.RefreshInterlockList()

                        ' Comparators 1 to 4 get both measured labels; comparator 5 gets only the
                        ' positive one, because FSP051 parses no negative value for it. Each band
                        ' comes from two calls to CalcToleranceBandOfAccuracy on the set value
                        ' parsed back from its label and on the tolerance in
                        ' tbo_FieldToleranceBand. The False result goes into the max position of
                        ' mod_Functions_CheckValueSetColor and the True result into the min
                        ' position.
                        For i As Integer = 0 To 4
                            If i < 4 Then DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("0")), Label).Text = strctComparatorModule(i).dNegAdjustedThresholdValue.ToString("0.00") & "V"
                            If i < 4 Then DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(i).dNegAdjustedThresholdValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("0")), Label).Text = strctComparatorModule(i).dPosAdjustedThresholdValue.ToString("0.00") & "V"
                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(i).dPosAdjustedThresholdValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Next i
                    End If

                    ' ---------- Write Liveview into interlocklist, if Interlockstaus Tab page is open and liveview is checked ----------
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        ' write comparator values into interlocklist
                        For iBit As Integer = 0 To 39
                            ' write scaled values into interlocklist. values will be shown as earliest when the analogrange uMof the interlock is determined    
                            ' we look at the interlocks bits 0 to 8, as long as the interlocks are containing the values from the comparator modules
                            ' get the values from the dedicated comparator and not the names of the interlocks
                            Select Case iBit
                                ' This repeats the list write from the environment block whenever
                                ' the interlock-status live view is on. The list therefore gets
                                ' the thresholds even while the environment live view is off. With
                                ' both views on, the list is written and refreshed twice per
                                ' reply.
                                Case 0, 2, 4, 6, 8
                                    ' the values of the even FSP051 stringsare attachted to the positive threshold of the comparator module
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iBit, strctComparatorModule(Convert.ToInt32(iBit / 2)).dPosAdjustedThresholdValue)

                                Case 1, 3, 5, 7
                                    ' the values of the un-even FSP051 string are attachted to the negative threshold of the comaparator module
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iBit, strctComparatorModule(Convert.ToInt32((iBit - 1) / 2)).dNegAdjustedThresholdValue)

                            End Select

                        Next
                        InterlocklistControl.RefreshInterlockList() 'Fill ListView with new entries
                    End If

                ' Each comparator has two signed 4-digit values: the filtered value at offset i*8
                ' and the direct value at offset i*8+4, both scaled as in FSP051. Their colours
                ' are judged against the measured-threshold label texts, so they reflect the
                ' thresholds only after an FSP051 reply has filled those labels with the
                ' environment live view on.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")

                    ' Unlike FSP050, nothing is stored while the live view is off. The measured
                    ' values in strctComparatorModule are only updated inside this block.
                    If chk_EnvironmentLiveView.Checked Then

                        For i As Integer = 0 To 4
                            ' filtered measured value - baseline adjusted
                            Dim dMeasVal As Double = Convert.ToInt16(e.sData.Substring(i * 8, 4), 16) * 0.000335693359375
                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & (i + 1).ToString("0")), Label).Text = dMeasVal.ToString("0.00") & "V"
                            strctComparatorModule(i).dFilteredMeasuredValue = dMeasVal

                            ' attach measured (filtered) comparator value with threshold value and determine if comparator is tripped / high
                            If i < 4 Then DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasVal, mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            ' The fifth comparator has no negative-threshold label, so -11 is
                            ' passed in the min position instead.
                            If i >= 4 Then DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasVal, mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("0")), Label).Text), -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                            ' comparator direct measured value
                            dMeasVal = Convert.ToInt16(e.sData.Substring(i * 8 + 4, 4), 16) * 0.000335693359375
                            DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & (i + 1).ToString("0")), Label).Text = dMeasVal.ToString("0.00") & "V"
                            strctComparatorModule(i).dDirectMeasuredValue = dMeasVal

                            ' attach comparator value with threshold value and determine it comparator is tripped / high
                            If i < 4 Then DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasVal, mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            If i >= 4 Then DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & (i + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dMeasVal, mod_Convert_StringToDouble(DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("0")), Label).Text), -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Next i
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")

                    ' The form shows no temperatures; it keeps them for the data logger channels
                    ' (DataLogger_RecordData requests this reply). One byte each, from offset 2.
                    dEnvironmentTemperatureValue = Convert.ToInt16(e.sData.Substring(2, 2), 16)
                    ' Each temperature is one byte read through Convert.ToInt16, so "FF" gives 255
                    ' and a negative value never results. Digits 0 and 1 are skipped.
                    dFPGATemperatureValue = Convert.ToInt16(e.sData.Substring(4, 2), 16)
                    dRegulatorTemperatureValue = Convert.ToInt16(e.sData.Substring(6, 2), 16)

                ' The reply holds six 24-bit fields of 6 hex digits each. Appending "00" makes
                ' each field an 8-digit, 32-bit two's-complement value, so the field's top bit
                ' becomes the Int32 sign bit. For example, "FFFFFF" becomes 0xFFFFFF00 = -256, and
                ' "7FFFFF" becomes 2147483392. That integer then goes through
                ' mod_Convert_IntegerToDouble32BitScale.
                Case mod_Convert_FSPStringIntoInteger("FSP069_Controller_3_Values")

                    picc_PIController3.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    picc_PIController3.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    picc_PIController3.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    dmc_DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                    muxc_ActualValueC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                    muxc_SetValueC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))

                    ' The values are assigned on every reply; only the chk_ExpandControl_DoWork
                    ' calls wait for the controller live view, and they run after all six
                    ' assignments.
                    If chk_ControllerLiveView.Checked = True Then
                        picc_PIController3.chk_ExpandControl_DoWork()
                        dmc_DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
                        muxc_ActualValueC3.chk_ExpandControl_DoWork()
                        muxc_SetValueC3.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")

                    mmc_Adder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    muxc_Adder1Summand2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    muxc_Adder1Summand1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    picc_PIController1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                    picc_PIController1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                    picc_PIController1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                    dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))
                    muxc_ActualValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))
                    muxc_SetValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))

                    If chk_ControllerLiveView.Checked = True Then
                        mmc_Adder1.chk_ExpandControl_DoWork()
                        muxc_Adder1Summand2.chk_ExpandControl_DoWork()
                        muxc_Adder1Summand1.chk_ExpandControl_DoWork()
                        picc_PIController1.chk_ExpandControl_DoWork()
                        dmc_DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                        muxc_ActualValueC1.chk_ExpandControl_DoWork()
                        muxc_SetValueC1.chk_ExpandControl_DoWork()
                    End If

                ' Same 54-digit layout as FSP079, feeding the controller 2 set of controls.
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")

                    mmc_Adder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    muxc_Adder2Summand2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    muxc_Adder2Summand1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    picc_PIController2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                    picc_PIController2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                    picc_PIController2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                    dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))
                    muxc_ActualValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))
                    muxc_SetValueC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))

                    If chk_ControllerLiveView.Checked = True Then
                        mmc_Adder2.chk_ExpandControl_DoWork()
                        muxc_Adder2Summand2.chk_ExpandControl_DoWork()
                        muxc_Adder2Summand1.chk_ExpandControl_DoWork()
                        picc_PIController2.chk_ExpandControl_DoWork()
                        dmc_DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                        muxc_ActualValueC2.chk_ExpandControl_DoWork()
                        muxc_SetValueC2.chk_ExpandControl_DoWork()
                    End If

                ' Fills the module and firmware-version combo boxes of each SPI hub channel. This
                ' only happens while bit 64 of iStatusFlags_ReadingMDS is set, which is the same
                ' bit the FSP106 branch tests as &H40.
                Case mod_Convert_FSPStringIntoInteger("FSP096_ExtSPI_ID")

                    If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then

                        For iSPICHNr As Integer = 1 To 4
                            ' IndexOfKey returns -1 when no tab has that name, and TabPages(-1)
                            ' then throws, so the tabs tabpg_SPIHubCH1 to tabpg_SPIHubCH4 must
                            ' exist.
                            Dim iIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPICHNr.ToString) ' search for the tabcollection index of tabpages of the SPI hub channel (mag stage)

                            ' Channels are stored highest first, 12 digits each: channel 1 at
                            ' offset 36 and channel 4 at offset 0, so the reply needs 48 digits.
                            ' Only the first 4 digits of each block are used.
                            Dim strSPIModuleID As String = e.sData.Substring((4 - iSPICHNr) * 12, 12) '12 Digits for each SPI Hub channel in FSP
                            Dim iSelectedModuleIndex As Integer = Convert.ToInt32(strSPIModuleID.Substring(0, 2), 16) 'First 2 digits: Module of SPI Hub
                            Dim iSelectedFWversionIndex As Integer = Convert.ToInt32(strSPIModuleID.Substring(2, 2), 16) 'Second 2 digits: Version of SPI Hub module

                            ' bArraySPIModuleAvailable is set by the FSP106 branch, so a channel
                            ' is only updated after an FSP106 reply reported a module on it. The
                            ' module combo index is the module byte plus one, so byte 0x02 selects
                            ' entry 3; the version byte is used unchanged. A value beyond the list
                            ' makes SelectedIndex throw ArgumentOutOfRangeException.
                            If bArraySPIModuleAvailable(iSPICHNr - 1) = True Then 'Only change the comboboxes for channels where modules are connected.
                                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPICHNr.ToString("0")), ComboBox).SelectedIndex = iSelectedModuleIndex + 1
                                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPICHNr.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("cbo_ModuleVersion_SPI_CH" & iSPICHNr.ToString("0")), ComboBox).SelectedIndex = iSelectedFWversionIndex
                                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("cbo_ModuleVersion_SPI_CH" & iSPICHNr.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                            End If
                        Next

                    End If

                ' Four 24-bit fields are decoded as in FSP069. Unlike FSP069 to FSP089, nothing is
                ' assigned while the controller live view is off.
                Case mod_Convert_FSPStringIntoInteger("FSP099_UdCorrection_0_Values")

                    If chk_ControllerLiveView.Checked = True Then
                        muxc_PWMSetValue_0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                        muxc_PWMSetValue_0.chk_ExpandControl_DoWork()
                        udcc_UdCorrectionControl0.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                        udcc_UdCorrectionControl0.chk_ExpandControl_DoWork()
                        muxc_UdCorrection_0_CtrlValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                        muxc_UdCorrection_0_CtrlValue.chk_ExpandControl_DoWork()
                        muxc_UdCorrection_0_ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                        muxc_UdCorrection_0_ActualValue.chk_ExpandControl_DoWork()
                    End If

                ' Works in two parts: first the two on-board flow channels, then the channels on
                ' the IO extension modules of SPI hubs 1 and 2. Results fill
                ' dWaterFlowMeasurement_ActValue slots 0 to 5 in that order. Each raw value is a
                ' 4-digit pulse-period counter, which f_dCalcFlowValueInLiters on the owning
                ' control converts.
                Case mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us")
                    ' Calculate Water Flow value from raw data
                    For i As Integer = 0 To 1
                        ' For i = 0 the offset is 20 and for i = 1 it is 16, so on-board channel 1
                        ' is the rightmost 4 digits, and the reply needs at least 24 digits.
                        Dim strPulseTimerCounterValue As String = e.sData.Substring((1 - i) * 4 + 16, 4) 'we start the first counter which holds the lowest value of 1. PulseTimerCounter for its control from the right
                        Dim sPulseTimeFullStep As Int64 = Convert.ToInt64(strPulseTimerCounterValue, 16)

                        ' The conversion runs whatever the live-view state, so the array stays
                        ' current. The control is only updated and refreshed while
                        ' chk_WaterFlowLiveView is checked.
                        dWaterFlowMeasurement_ActValue(i) = DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & (i + 1).ToString("00")), WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(sPulseTimeFullStep)

                        If chk_WaterFlowLiveView.Checked = True Then
                            DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & (i + 1).ToString("00")), WaterMeasurementControl_7_0).pdValueToBeShownInLiveView = dWaterFlowMeasurement_ActValue(i)
                            DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & (i + 1).ToString("00")), WaterMeasurementControl_7_0).chk_ExpandControl_DoWork()
                        End If
                    Next

                    'check for SPI modules on each SPI hubs channel
                    For iSPIHubNr As Integer = 1 To 2 'For loop - to run through the connected SPI Hubs
                        ' The hub number is used as the tab suffix, so hubs 1 and 2 use the tabs
                        ' tabpg_SPIHubCH1 and tabpg_SPIHubCH2, the same tabs the SPI channel
                        ' branches address.
                        Dim iIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPIHubNr.ToString) ' search for the tabcollection index of tabpages of the SPI hub channel (mag stage)

                        ' Every IO extension module control on that tab is handled. If a tab holds
                        ' more than one, each writes the same two array slots and the last one
                        ' wins.
                        For Each UserControls As uc_SPI_IO_Extension_Module_00_00 In Me.tabctl_FunctionalityCollection.TabPages(iIndex).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)() 'Run through all IO extension module controls which are placed on the tab page of this SPI hub channel and...

                            If TypeOf UserControls Is uc_SPI_IO_Extension_Module_00_00 Then

                                For iSPICHNr As Integer = 0 To 1 'search for WaterflowMeasurementcontrols which are placed into the IOExtensionModulcontrol 
                                    ' the lenghtstring contains hexadigits for the pulstimer counter which represent the time between two pulses and indirect the water flow speed
                                    ' each channel counter 16 bit plus 2 empty bits. Each channel has a two 16 bit counter, one counter from the right and one counter from the left. 
                                    ' The counter from the left can hold a higher value than the counter from right. This allows to detect very low water flow.
                                    Dim iNrOfBytes As Integer = 12 - (iSPIHubNr * 4 * (iSPIHubNr - 1) + iSPICHNr * 4) 'Calculate how many bytes should be on the right side of the string. First term is for tweaking the calculation for the second SPI Hub instance
                                    Dim strPulseTimerCounterValue As String = e.sData.Substring(iNrOfBytes, 4)
                                    Dim sPulseTimeFullStep As Int64 = Convert.ToInt64(strPulseTimerCounterValue, 16)

                                    ' The slot is iSPIHubNr * 2 + iSPICHNr, so hub 1 fills slots 2
                                    ' and 3 and hub 2 fills slots 4 and 5, after on-board slots 0
                                    ' and 1. The module control must contain a child named
                                    ' WaterMeasurementControl01 or WaterMeasurementControl02.
                                    ' Otherwise DirectCast yields Nothing and the method call
                                    ' throws NullReferenceException.
                                    dWaterFlowMeasurement_ActValue(iSPIHubNr * 2 + iSPICHNr) = DirectCast(UserControls.Controls("WaterMeasurementControl" & (iSPICHNr + 1).ToString("00")), WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(sPulseTimeFullStep)
                                Next
                            End If
                        Next
                    Next

                    ' Only interlock bits 28, 29 and 36 to 39 carry flow values, and they take
                    ' slots 0 to 5 in ascending bit order. For example, bit 36 gets slot 2, the
                    ' first channel of hub 1.
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        ' write water flow values into interlocklist
                        Dim iCMPActValue As Integer = 0
                        For iBit As Integer = 0 To 39
                            ' write the available waterflow data into interlocklist. Handle the analog ranges before the interlocks are initialized in the Comboboxes; Load projectfile. Dropdown will select analog ranges but not interlocks yet.
                            Select Case iBit
                                Case 28, 29, 36, 37, 38, 39 ' this field only contains sensorvalues from waterflow sensors.
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iBit, dWaterFlowMeasurement_ActValue(iCMPActValue)) ' only shows the valvue aka high bars
                                    iCMPActValue = iCMPActValue + 1
                            End Select
                        Next
                        InterlocklistControl.RefreshInterlockList() 'Fill ListView with new entries
                    End If


                ' Forwards the reply as a write of FSP101_WaterFlow_Thresholds, once per ADC
                ' module. Each uc_SPI_ADC_Module_03_00 in the administration list whose
                ' bFSP101InitializationDone is still False is handled. The last character of its
                ' Name picks the channel. Channel 2 zeroes the first 8 digits, channel 1 zeroes
                ' digits 8 to 15, and both keep digits 16 to 23, so the reply needs at least 24
                ' digits.
                Case mod_Convert_FSPStringIntoInteger("FSP101_WaterFlow_ValidTimeConfig")

                    Dim sTemp As String = (e.sData)

                    ' The administration list may hold other user-control types; those are skipped
                    ' by the TypeOf test.
                    For Each ModuleControl As UserControl In uc_SPI_IO_Hub_AdministrationListAboutConnectedModules
                        If TypeOf ModuleControl Is uc_SPI_ADC_Module_03_00 Then
                            Dim SPI_ADC_Module As New uc_SPI_ADC_Module_03_00
                            SPI_ADC_Module = DirectCast(ModuleControl, uc_SPI_ADC_Module_03_00)
                            If SPI_ADC_Module.bFSP101InitializationDone = False Then

                                ' Convert.ToInt32 of the last character throws FormatException
                                ' unless the Name ends in a digit.
                                Dim iChannel As Integer = Convert.ToInt32(mod_Functions_StringRight(SPI_ADC_Module.Name, 1))
                                Select Case iChannel
                                    Case 2
                                        sTemp = "00000000" & sTemp.Substring(8, 16)
                                    Case 1
                                        sTemp = sTemp.Substring(0, 8) & "00000000" & sTemp.Substring(16, 8)
                                End Select

                                ' Only channels 1 and 2 send the write and set the flag. A module
                                ' whose Name ends in another digit is handled again on every later
                                ' FSP101 reply.
                                If iChannel > 0 And iChannel < 3 Then

                                    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", sTemp)
                                    ' The flag limits the write to one per module; later FSP101
                                    ' replies skip that module.
                                    SPI_ADC_Module.bFSP101InitializationDone = True

                                End If
                            End If

                        End If
                    Next

                ' Reads the hub connection status, again only while bit &H40 (64) of
                ' iStatusFlags_ReadingMDS is set. When bit 16 is set there is no hub, and all four
                ' channel labels say so on a light blue background. Otherwise bits 8 to 11 belong
                ' to channels 1 to 4 (iSPICHNr + 7). A set bit marks the channel empty and clears
                ' its bArraySPIModuleAvailable entry; a clear bit marks an unidentified module and
                ' sets the entry.
                Case mod_Convert_FSPStringIntoInteger("FSP106_ExtSPI_Status")
                    If (ProjectWideVariables.iStatusFlags_ReadingMDS And &H40) <> 0 Then
                        ' The whole reply must parse as one unsigned hex number of at most 16
                        ' digits.
                        Dim iIDRDValue As ULong = Convert.ToUInt64(e.sData, 16)
                        Dim bSPIModulePresent As Boolean = False

                        If mod_Functions_CheckIfSpecificBitIsSet(iIDRDValue, 16) = False Then
                            For iSPICHNr As Integer = 1 To 4
                                Dim iIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPICHNr.ToString) ' search for the tabcollection index of tabpages of the SPI hub channel (mag stage)

                                If mod_Functions_CheckIfSpecificBitIsSet(iIDRDValue, iSPICHNr + 7) = True Then
                                    DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPICHNr.ToString("0")), Label).Text = "No connection status available"
                                    DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPICHNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

                                    bArraySPIModuleAvailable(iSPICHNr - 1) = False
                                Else
                                    DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPICHNr.ToString("0")), Label).Text = "An unidentifiable module is connected to this SPI hub channel"
                                    DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPICHNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow

                                    bArraySPIModuleAvailable(iSPICHNr - 1) = True
                                    bSPIModulePresent = True
                                End If
                            Next
                            ' If at least one channel is occupied, FSP096 is requested to identify
                            ' the modules, and its reply then fills only the channels marked here.
                            ' No request is sent while a project file is loading.
                            If bSPIModulePresent = True Then
                                If ProjectWideVariables.bCurrentlyLoadingFile = False Then mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_ExtSPI_ID", "")
                            End If
                        Else
                            'No SPI Hub is available
                            For iSPICHNr As Integer = 1 To 4
                                Dim iIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPICHNr.ToString) ' search for the tabcollection index of tabpages of the SPI hub channel (mag stage)
                                'socket/ module connection 
                                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPICHNr.ToString("0")), Label).Text = "No SPI Hub available"
                                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndex).Controls("lbl_ConnectionStatus_SPI_CH" & iSPICHNr.ToString("0")), Label).BackColor = Color.FromArgb(211, 225, 250)
                            Next
                        End If
                    End If

                ' Four signed 4-digit values are scaled by 0.000335693359375 and written in
                ' reverse order: field 0 goes to the label ending in 4 and field 3 to the one
                ' ending in 1. Only the text changes; no colour is set.
                Case mod_Convert_FSPStringIntoInteger("FSP123_ICM_OnBoard_ADC_ScaledValues")
                    ' Sets the value in the label next to the offset box
                    If chk_EnvironmentLiveView.Checked Then
                        ' If the tab is missing, IndexOfKey returns -1 and the TabPages lookup
                        ' below throws.
                        Dim iTabCollectionIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                        Dim dCalculatedValue As Double
                        Dim strCalculatedValue_String As String

                        For iIndex As Integer = 0 To 3 '0..3
                            dCalculatedValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(iIndex * 4, 4), 16) * 0.000335693359375)

                            strCalculatedValue_String = dCalculatedValue.ToString("0.00") & "V"

                            DirectCast(tabctl_FunctionalityCollection.TabPages(iTabCollectionIndex).Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & (4 - iIndex).ToString("0")), Label).Text = strCalculatedValue_String
                        Next

                    End If

                ' Reads four signed offsets: channel 1 is the rightmost 4 digits (offset 12) and
                ' channel 4 is at offset 0. Convert.ToInt16 keeps the sign, so "FFFF" becomes -1
                ' and shows -0.0003. The text boxes are overwritten on every reply, whatever the
                ' live-view state.
                Case mod_Convert_FSPStringIntoInteger("FSP124_OnBoard_ADCUserOffset")
                    ' Reads the four offsets sent by the device
                    ' Make sure that we're reading the offset tab
                    Dim iTabCollectionIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                    Dim tempData As Int64
                    Dim tempDouble As Double
                    Dim tempStr As String

                    For iIndex As Integer = 1 To 4 '1..4

                        ' The later Int64 and Double conversions only widen the Int16 and leave
                        ' its value unchanged.
                        tempData = Convert.ToInt64(Convert.ToInt16((e.sData.Substring(12 - (iIndex - 1) * 4, 4)), 16)) ' convert signed hex to decimal.
                        tempDouble = Convert.ToDouble(Convert.ToInt64(tempData))
                        tempStr = (tempDouble * 0.000335693359375).ToString("0.0000")
                        DirectCast(tabctl_FunctionalityCollection.TabPages(iTabCollectionIndex).Controls("tbo_OnBoardADC_UserOffsetCH" & iIndex.ToString("0")), TextBox).Text = tempStr

                    Next
                ' Same channel order as FSP124, but each field is read as unsigned through
                ' Convert.ToInt64 and divided by 16384. So "4000" shows 1.0000 and "FFFF" shows
                ' 3.9999.
                Case mod_Convert_FSPStringIntoInteger("FSP125_OnBoard_ADCUserGain")
                    ' Sets the gain value
                    ' Make sure that we're reading the offset tab
                    Dim iTabCollectionIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                    Dim tempData As Int64
                    Dim tempDouble As Double
                    Dim tempStr As String

                    For iIndex As Integer = 1 To 4

                        tempData = Convert.ToInt64((e.sData.Substring(12 - (iIndex - 1) * 4, 4)), 16)
                        tempDouble = Convert.ToDouble(Convert.ToInt64(tempData))
                        tempStr = (tempDouble / 16384).ToString("0.0000")
                        DirectCast(tabctl_FunctionalityCollection.TabPages(iTabCollectionIndex).Controls("tbo_OnBoardADC_UserGainCH" & iIndex.ToString("0")), TextBox).Text = tempStr

                    Next
            End Select

        End If
        ' This call is outside the module filter, so it runs for every reply event, including
        ' events for other modules and FSPs no branch handles.
        DataLogger_Fill()
    End Sub

End Class
End Namespace
