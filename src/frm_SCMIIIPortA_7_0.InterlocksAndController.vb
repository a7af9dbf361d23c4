' Builds the interlock list control's catalogue of module interlocks and sends controller set
' values and interlock mask settings to the module. InitInterlockListControl fills the control one
' entry at a time: it assigns the control's interlock properties and then calls an Add method,
' repeating this for each entry in a fixed order. The four set-value buttons first run the same
' leave handler that checks and reformats their text box. They then convert that text to a hex
' string and queue a WR command for the module at strctModulePosition. The interlock-mask button
' queues two writes, FSP011 before FSP064.
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Strings

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "passed parameters"

#End Region

#Region "ImodTripline interface"

    ''' <summary>
    ''' Fills InterlocklistControl with 32 entries through AddNewInterlockToAllLists, then adds
    ''' extra entries to the external controller lock, main contactor and PSS lists. The order of
    ''' the Add calls gives each entry its position, so inserting or moving a block shifts every
    ''' entry after it. With OverrideValues False, the comparator, optical, quench and electric
    ''' entries keep the names the control already holds. The comparator entries also keep their
    ''' analog values. The unused, USI_Highspeed and disable entries are renamed either way.
    ''' </summary>
    Private Sub InitInterlockListControl(Optional ByVal OverrideValues As Boolean = True)

        ' ReDim uses FriendClass_ciNumberOfModuleInterlocks as the upper bound, so the array has
        ' one more element than that constant, starting at index 0; any earlier contents are
        ' discarded.
        ReDim FriendClass_strctInterlockData(FriendClass_ciNumberOfModuleInterlocks)

        ' Comparator pair number, starting at 1 and advanced only after each negative comparator,
        ' so a positive and a negative entry share one number.
        Dim iCount As Integer = 1

        ' Every entry below sets four tripline connection flags, which matches this limit of four
        ' triplines.
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The new interlock model is forced on while its checkbox is hidden, so the user cannot
        ' switch it off on this form.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Entries 0 to 13 are fourteen analog comparators; the parity of the counter picks the
        ' polarity.
        For iInterlockCounter As Integer = 0 To 13

            ' Even counters give positive comparators and odd counters give negative ones. For
            ' example, 0 gives Comp Pos01, 1 gives Comp Neg01, 2 gives Comp Pos02, and 13 gives
            ' Comp Neg07.
            If (iInterlockCounter And 1) = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                If OverrideValues Then
                    InterlocklistControl.psInterlockName = "Comp Pos" & Format(iCount, "00")
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                End If
            Else

                InterlocklistControl.pbInterlockComparatorValuePositive = False
                If OverrideValues Then
                    InterlocklistControl.psInterlockName = "Comp Neg" & Format(iCount, "00")
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                End If
                ' Incrementing only in the negative branch keeps the pair numbering. After counter
                ' 1 (Comp Neg01), iCount becomes 2, so counter 2 is named Comp Pos02.
                iCount += 1
            End If

            InterlocklistControl.piInterlockType = enumInterlockType.AnalogInComp

            InterlocklistControl.pbInterlockBitIsInUse = True

            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            ' Filter R and C, threshold and filter module ID are reset only when overriding;
            ' otherwise the comparator keeps the analog values the control already holds.
            If OverrideValues Then
                InterlocklistControl.pdInterlockFilterRValue = 0
                InterlocklistControl.pdInterlockFilterCValue = 0
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
                InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            End If

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True

            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True

            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True

            ' Comparators differ from the optical, quench and electric entries here: both
            ' not-pending and not-memorized are False, while capture of pending and memorized
            ' states stays on.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            ' Adds the entry built from the properties above; every property for the entry has to
            ' be assigned before this call.
            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        ' Entries 14 and 15 are placeholders. They are named Unused01 and Unused02 (14 - 13 = 1,
        ' 15 - 13 = 2) whatever OverrideValues is, and they cannot be connected to any tripline.
        For iInterlockCounter As Integer = 14 To 15

            InterlocklistControl.piInterlockType = enumInterlockType.NotUsed
            InterlocklistControl.psInterlockName = "Unused" & Format(iInterlockCounter - 13, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

            InterlocklistControl.pbInterlockBitIsInUse = False

            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True

            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False

            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False

            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False

            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        ' Entries 16 to 23 are eight TTL-triggered optical interlocks named Optical Interlock01 to
        ' Optical Interlock08 (16 - 15 = 1, 23 - 15 = 8).
        For iInterlockCounter As Integer = 16 To 23

            InterlocklistControl.piInterlockType = enumInterlockType.TTLTrigger
            If OverrideValues Then
                InterlocklistControl.psInterlockName = "Optical Interlock" & Format(iInterlockCounter - 15, "00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If
            InterlocklistControl.pbInterlockBitIsInUse = True

            ' These entries offer a hardware disable jumper, with both the set and actual jumper
            ' values starting as armed.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

            ' Unlike the comparators, the analog fields are zeroed whatever OverrideValues is,
            ' because they are reset outside any OverrideValues check.
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True

            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True

            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True

            ' Optical, quench and electric entries start with both not-pending and not-memorized
            ' set to True, unlike the comparators.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        ' Entry 24 is a single TTL-triggered quench detection interlock, set up like the optical
        ' ones.
        InterlocklistControl.piInterlockType = enumInterlockType.TTLTrigger
        If OverrideValues Then
            InterlocklistControl.psInterlockName = "Quench Detection"
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        End If

        InterlocklistControl.pbInterlockBitIsInUse = True

        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True

        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True

        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True

        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True

        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()

        ' Entries 25 to 28 are four digital peripheral inputs named Electric Interlock01 to
        ' Electric Interlock04 (25 - 24 = 1, 28 - 24 = 4), also with a hardware disable jumper.
        For iInterlockCounter As Integer = 25 To 28

            InterlocklistControl.piInterlockType = enumInterlockType.DigitalInPeripheral
            If OverrideValues Then
                InterlocklistControl.psInterlockName = "Electric Interlock" & Format(iInterlockCounter - 24, "00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If
            InterlocklistControl.pbInterlockBitIsInUse = True

            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True

            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True

            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True

            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        ' Entries 29 and 30 are USI_Highspeed01 and USI_Highspeed02, always renamed. They have no
        ' jumper.
        For iInterlockCounter As Integer = 29 To 30

            InterlocklistControl.piInterlockType = enumInterlockType.DigitalInPeripheral
            InterlocklistControl.psInterlockName = "USI_Highspeed" & Format(iInterlockCounter - 28, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True

            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True

            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True

            ' They may be connected to any tripline but start unconnected, with pending and
            ' memorized capture off.
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False

            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False

            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        ' The last entry of the main block is unused and cannot be connected to any tripline. Its
        ' name carries FriendClass_ciNumberOfModuleInterlocks, formatted with at least two digits.
        InterlocklistControl.piInterlockType = enumInterlockType.NotUsed
        InterlocklistControl.psInterlockName = "Disable" & Format(FriendClass_ciNumberOfModuleInterlocks, "00")
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

        InterlocklistControl.pbInterlockBitIsInUse = False

        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True

        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False

        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False

        InterlocklistControl.pbInterlockNotPending = False
        InterlocklistControl.pbInterlockNotMemorized = False

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False

        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()

        ' From here on, entries go only to the specific lists named by each Add call, not to all
        ' lists. The type is reset first so these entries do not inherit the type of the last main
        ' entry.
        InterlocklistControl.piInterlockType = enumInterlockType.NotUsed

        ' The USI tripline lock sources go into the external controller lock list in descending
        ' order, 4 down to 1, and that call order sets their order in the list.
        InterlocklistControl.psInterlockName = "USI Tripline 4"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 3"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 2"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 1"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Always failed is added to three lists in turn: the external controller lock list, the
        ' main contactor interlock list and the PSS list. The name stays set between the three
        ' calls.
        InterlocklistControl.psInterlockName = "Always failed"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

        ' Always OK follows the same three-list sequence and is the last entry in each of those
        ' lists.
        InterlocklistControl.psInterlockName = "Always OK"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

    End Sub

#End Region

#Region "ISendModuleConfiguration"

    ''' <summary>
    ''' Sends the interlock configuration to the module as two queued writes.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click

        ' FSP011 is queued before FSP064, so the module receives the interlock masks before the
        ' select MUX setting.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()

    End Sub

#End Region

    ''' <summary>
    ''' Validates set value A and queues its write as FSP030; the B, C and D buttons below repeat
    ''' this pattern with their own text box and register name.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click() Handles btn_ControllerConfiguration_SendSetValueA.Click

        ' Runs the leave handler directly so the text is checked and reformatted before it is
        ' sent, even if the text box never lost focus. Nothing is passed as the event arguments
        ' because the handler does not read them.
        Set_Value_X_Leave(tbo_SetValueA, Nothing)

        ' The text box is parsed again to a double and converted to hex. The 11 and -11 arguments
        ' match the limits in Set_Value_X_Leave, so a change to the allowed range has to be made
        ' in both places.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Same sequence as button A, sent to FSP031 with the same conversion arguments.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueB_Click() Handles btn_ControllerConfiguration_SendSetValueB.Click

        Set_Value_X_Leave(tbo_SetValueB, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Same sequence as button A, sent to FSP032 with the same conversion arguments.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueC_Click() Handles btn_ControllerConfiguration_SendSetValueC.Click

        Set_Value_X_Leave(tbo_SetValueC, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Same sequence as button A, sent to FSP033 with the same conversion arguments.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueD_Click() Handles btn_ControllerConfiguration_SendSetValueD.Click

        Set_Value_X_Leave(tbo_SetValueD, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Shared leave handler for the four set-value text boxes. The click handlers also call it
    ''' directly, passing the text box as sender, so sender must always be a TextBox.
    ''' </summary>
    Private Sub Set_Value_X_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueD.Leave, tbo_SetValueC.Leave, tbo_SetValueA.Leave, tbo_SetValueB.Leave

        ' Before the form has finished loading, the text is left as entered. A set value sent in
        ' that state goes out unformatted.
        If bFormCompletelyLoaded Then

            With CType(sender, TextBox)

                ' Replaces the text with the checked and formatted result. The arguments are the
                ' range 11 to -11, a message prefix, the unit "V", the format "0.00" and the
                ' control name, so a send always reads back this result.
                .Text = mod_Strings_CheckAndFormatValue(.Text, _
                                                        11, _
                                                        -11, _
                                                        "The set value must not", _
                                                        "V", _
                                                        "0.00", _
                                                        .Name, _
                                                        False)
            End With
        End If

    End Sub

End Class
End Namespace
