' Sets up and sends the configuration for one power module, in a part of a larger form class. It
' fills an interlock list with 24 bit entries, keeps the comparator labels in step with that list,
' sets up the controller signal-path controls, and queues "WR" commands with hex payloads through
' mod_Events_WriteIntoUSBSendBuffer. InterlocklistControl works as a staged record: code sets its
' properties and calls AddNewInterlockToAllLists to store an entry, or sets piInterlockBitIndex
' and calls ReadInterlockDataFromInterlockList to load one back into the same properties.
' InitInterlockListControl must run before any method that reads entries by bit index.
' bFormCompletelyLoaded stops the validation and highlight handlers from acting while the form is
' still loading.
Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_1
    Inherits System.Windows.Forms.Form
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' ''' Interlock part
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' ''' Interlock List configuration >>>
    ''' <summary>
    ''' These tree interface functions must be used by each form with interlock control
    ''' </summary>
#Region "Interlock Module List Functions"

    ''' <summary>
    ''' Builds the interlock list in bit order, from index 0 to 23. Each AddNewInterlockToAllLists
    ''' call stores the properties that are staged at that moment. The list position of each entry
    ''' therefore matches the bit index that InterlocklistUpdate and
    ''' WriteFSP011_InterlockMasksConfiguration use later. Moving a section or changing a loop range
    ''' shifts every later entry to a different bit.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' The control's properties stay set after each add, so every section sets each property
        ' again before it calls AddNewInterlockToAllLists. Otherwise an entry would inherit values
        ' from the previous one.
        With InterlocklistControl

            .pbcbo_PSSInterlockBit_Visible = False
            .pbcbo_ExternalControllerLockInterlockBit_Visible = False
            .pbcbo_ModuleControllerLockInterlockBit_Visible = False
            .pbcbo_MainContactorInterlockBit_Visible = False
            ' Only tripline 1 is allowed here, which matches the used entries below: they connect
            ' to tripline 1 and to no other tripline.
            .piMaxNumberOfTripLines = 1
            .pbchk_NewInterlockModel_Visible = False
            ' The new-model checkbox is checked and then hidden, so
            ' WriteFSP011_InterlockMasksConfiguration sends the three-mask payload unless other
            ' code clears this flag.
            .pbchk_NewInterlockModel_Checked = True

            ' The upper bound is ciNumberOfModuleInterlocks - 1, but the code below writes up to
            ' index 23. ciNumberOfModuleInterlocks must therefore be at least 24, or the
            ' assignments throw IndexOutOfRangeException.
            Dim psInterlockNamesArray(ciNumberOfModuleInterlocks - 1) As String
            For i = 0 To 3
                psInterlockNamesArray(i) = "Unused Bit"
            Next
            psInterlockNamesArray(4) = "Ext ActVal Comp Out"
            psInterlockNamesArray(5) = "Freischaltung"
            psInterlockNamesArray(6) = "Fehler extern"
            psInterlockNamesArray(7) = "Optischer Eingang"
            For i = 8 To 11
                psInterlockNamesArray(i) = "Unused Bit"
            Next
            psInterlockNamesArray(12) = "Main PC Tripline in"
            psInterlockNamesArray(13) = "Fehler H-Bruecke"
            psInterlockNamesArray(14) = "Fehler Hallsonde"
            psInterlockNamesArray(15) = "Fehler Abschaltung"
            psInterlockNamesArray(16) = "U_ZW_ExeedsThrs_n"
            psInterlockNamesArray(17) = "InADC_Val_ExeedsThrs_n"
            psInterlockNamesArray(18) = "I_Load_ExeedsThrs_n"
            psInterlockNamesArray(19) = "ZF_ActVal_ExeedsThrs_n"
            psInterlockNamesArray(20) = "FieldActValueExeedsPosThr_n"
            psInterlockNamesArray(21) = "FieldActValueExeedsNegThr_n"
            psInterlockNamesArray(22) = "Unused Bit"
            psInterlockNamesArray(23) = "Unused Bit"

            ' Generate the new interlock type for all interlocks
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '     1st section
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For i = 0 To 3
                ' Section 1, bits 0 to 3, is marked as not in use. These entries have type 0, no
                ' tripline link, no capture and no conditional enable.
                .piInterlockType = 0
                ' The name is built from the loop index rather than taken from the array. For
                ' example, i = 3 gives "Unused Bit03", because the "00" format pads the index to
                ' two digits.
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False

                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

                .pbInterlockToTriplineConnectionIsEditable = False
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False

                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False

                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                ' Stores the staged values as the next entry, here with index i.
                .AddNewInterlockToAllLists()
            Next

            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '     2nd section
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For i = 4 To 7
                ' Section 2, bits 4 to 7, is in use with type 2. Each entry takes its name from
                ' the array and its tripline link can be edited.
                .piInterlockType = 2
                .psInterlockName = psInterlockNamesArray(i)
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True

                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

                .pbInterlockToTriplineConnectionIsEditable = True
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                ' The entry starts connected to tripline 1 only, which is the single tripline
                ' allowed by piMaxNumberOfTripLines = 1.
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False

                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                ' Capture is on for both pending and memorized states.
                ' WriteFSP011_InterlockMasksConfiguration inverts these flags, so in-use bits add
                ' nothing to its two capture masks.
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True

                ' Conditional enable is offered but starts off, so these bits add nothing to the
                ' conditional-enable mask until a user turns it on.
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False

                .AddNewInterlockToAllLists()
            Next

            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '     3rd section
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For i = 8 To 11
                ' Section 3, bits 8 to 11, repeats the unused-bit settings of section 1, for
                ' example "Unused Bit08" up to "Unused Bit11".
                .piInterlockType = 0
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False

                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

                .pbInterlockToTriplineConnectionIsEditable = False
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False

                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False

                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                .AddNewInterlockToAllLists()
            Next

            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '     4th section
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For i = 12 To 19
                ' Section 4, bits 12 to 19, is in use with type 7. Bits 16 to 19 are the entries
                ' whose displayed names InterlocklistUpdate copies into the four comparator
                ' labels.
                .piInterlockType = 7
                .psInterlockName = psInterlockNamesArray(i)
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True

                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

                .pbInterlockToTriplineConnectionIsEditable = True
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False

                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True

                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False

                .AddNewInterlockToAllLists()
            Next

            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '     5th section
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .piInterlockType = 2
            ' Section 5 adds bit 20 with a comparator threshold of 11 and a positive comparator
            ' value. Bit 21 follows with -11 and a negative value. These ±11 thresholds equal the
            ' bounds used to validate set values A and B.
            .psInterlockName = psInterlockNamesArray(20)
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True

            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            ' pbInterlockComparatorValuePositive is set only for bits 20 and 21. It is never
            ' reset, so the later unused entries keep bit 21's False.
            .pbInterlockComparatorValuePositive = True
            .pdInterlockComparatorThresholdSetValue = 11
            .plInterlockComparatorFilterModuleID = 0

            .pbInterlockToTriplineConnectionIsEditable = True
            .pbInterlockIsConnectableToTripline1 = False
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False

            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True

            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False

            .AddNewInterlockToAllLists()

            ' Bit 21 is the negative counterpart of bit 20. It is added separately because its
            ' comparator sign and threshold differ.
            .piInterlockType = 2
            .psInterlockName = psInterlockNamesArray(21)
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True

            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pbInterlockComparatorValuePositive = False
            .pdInterlockComparatorThresholdSetValue = -11
            .plInterlockComparatorFilterModuleID = 0

            .pbInterlockToTriplineConnectionIsEditable = True
            .pbInterlockIsConnectableToTripline1 = False
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False

            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True

            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False

            .AddNewInterlockToAllLists()

            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '     6th section
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For i = 22 To 23
                ' Section 6, bits 22 and 23, closes the list with two unused entries, "Unused
                ' Bit22" and "Unused Bit23".
                .piInterlockType = 0
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False

                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

                .pbInterlockToTriplineConnectionIsEditable = False
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False

                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False

                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                .AddNewInterlockToAllLists()
            Next

        End With
    End Sub

    ''' <summary>
    ''' Runs when the interlock control raises UpdateInterlockList, so that comparator labels 1 to 4
    ''' show the current displayed names of bits 16 to 19.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        With InterlocklistControl
            .piInterlockBitIndex = 16
            ' Reading loads the entry into the control's properties and overwrites anything staged
            ' there. This handler must not run between staging an entry and calling
            ' AddNewInterlockToAllLists.
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName1.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 17
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName2.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 18
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName3.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 19
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName4.Text = .psInterlockTFTDisplayedName
        End With
    End Sub

#End Region
    ' ''' Interlock List configuration <<<
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' ''' Write USB Parameters into the module RAM part >>>
#Region "Write USB Parameters into the module RAM part >>>"

    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
    End Sub
    ''' <summary>
    '''OPCODE = FSP011_ModuleInterlocksMask_n
    ''' </summary>
    Friend Sub WriteFSP011_InterlockMasksConfiguration()
        ' Each Long collects one result from mod_Functions_GenerateBitValue per bit index. One
        ' mask covers capture-off-while-pending, one covers capture-off-while-memorized, and one
        ' covers conditional enable.
        Dim lCaptureInNotPendingInterlocks As Long = 0
        Dim lCaptureInNotMemorizedInterlocks As Long = 0
        Dim lConditionalEnabledInterlocks As Long = 0

        With InterlocklistControl
            For i = 0 To ciNumberOfModuleInterlocks - 1
                .piInterlockBitIndex = i
                ' Loads entry i into the control's properties before its flags are read.
                .ReadInterlockDataFromInterlockList(-1)
                ' The capture flags are inverted, so a bit is passed True when capture is off.
                ' With the defaults from InitInterlockListControl, only indices 0 to 3, 8 to 11,
                ' 22 and 23 are passed True here and on the next line, and no index is passed True
                ' for the conditional-enable mask.
                lCaptureInNotPendingInterlocks += mod_Functions_GenerateBitValue(i, Not (.pbCapturePendingInterlock))
                lCaptureInNotMemorizedInterlocks += mod_Functions_GenerateBitValue(i, Not (.pbCaptureMemorizedInterlock))
                lConditionalEnabledInterlocks += mod_Functions_GenerateBitValue(i, .pbInterlockConditionallyEnabled)
            Next
        End With

        ' With the new model, the payload is the conditional-enable mask, then the not-memorized
        ' mask, then the not-pending mask. Without it, the conditional-enable mask is left out.
        ' Each part is converted with width argument 6.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lConditionalEnabledInterlocks, 6) & mod_Convert_LongToHexString(lCaptureInNotMemorizedInterlocks, 6) & mod_Convert_LongToHexString(lCaptureInNotPendingInterlocks, 6))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lCaptureInNotMemorizedInterlocks, 6) & mod_Convert_LongToHexString(lCaptureInNotPendingInterlocks, 6))
        End If

    End Sub


    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        ' Calls the Leave handler first, so the text is range-checked and formatted before it is
        ' converted. Before bFormCompletelyLoaded is set, that handler returns at once and the raw
        ' text is converted.
        tbo_SetValueX_Leave(Me.tbo_SetValueA, Nothing)
        ' The same conversion arguments are used for set value B and for the DAC offsets. The 11
        ' and -11 passed here equal the bounds in tbo_SetValueX_Leave.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        ' Same path as set value A, but for the B text box and opcode FSP031_SetValue_B.
        tbo_SetValueX_Leave(Me.tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Sets the initial look and live-view state of the controller signal-path controls.
    ''' </summary>
    Private Sub InitAllControls()
        With mxc_SetValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "SetValue Contr.1"
            .psToolTip = "This multiplexer selects one input as SetValue C1"
            ' The tooltip text goes both to the control's own psToolTip property and to the form's
            ' ToolTip_ZFC component, so changing one leaves the other unchanged.
            ToolTip_ZFC.SetToolTip(mxc_SetValue, "This multiplexer selects one input as SetValue C1")
        End With

        With mxc_lActualValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "ActValue Contr.1"
            .psToolTip = "This multiplexer selects one input as ActValue C1"
            ToolTip_ZFC.SetToolTip(mxc_lActualValue, "This multiplexer selects one input as ActValue C1")
        End With

        With PiControllerControl
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With mxc_Adder1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder Input 1"
            .psToolTip = "PI controller output signal used as first adder input"
            ToolTip_ZFC.SetToolTip(mxc_Adder1, "This multiplexer selects the first adder input")
        End With

        With mxc_Adder2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder Input 1"
            .psToolTip = "PI controller output signal used as first adder input"
            ToolTip_ZFC.SetToolTip(mxc_Adder2, "This multiplexer selects the first adder input")
        End With

        With AdderControl
            .pbLiveViewEnabled = True
        End With

        ' Starts the PWM and command-generator controls collapsed, like the multiplexers above.
        ZfC_PWM_Control.pbchk_ExpandControl = False
        ZfcCmdGenControl.pbchk_ExpandControl = False

        ' Setting Checked to True and then False makes CheckedChanged run with Checked False,
        ' whatever the starting value. If it starts False, both assignments raise the event. If it
        ' starts True, only the second one does. Either way, all six controls end with live view
        ' off and the checkbox shows the coral "Disabled" style.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

    End Sub


    ''' <summary>
    ''' Method used after pressing the button.
    ''' This should mainly be used to SHOW hidden contentds, enable editing, and renaming it's text to a smethind like hide, disable editing.
    ''' </summary>
    ''' <remarks>All other state changes that differs from the state according to the module logic needs to be corrected in here!</remarks>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' Sets the checkbox colour and text and the pbLiveViewEnabled flag on the four
        ' multiplexers, the difference multiplier and the PI controller. AdderControl is not
        ' switched here; InitAllControls leaves its live view on.
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"

            mxc_SetValue.pbLiveViewEnabled = True
            mxc_lActualValue.pbLiveViewEnabled = True
            mxc_Adder1.pbLiveViewEnabled = True
            mxc_Adder2.pbLiveViewEnabled = True
            DifferenceMultiplierControl.pbLiveViewEnabled = True
            PiControllerControl.pbLiveViewEnabled = True

        Else
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"

            mxc_SetValue.pbLiveViewEnabled = False
            mxc_lActualValue.pbLiveViewEnabled = False
            mxc_Adder1.pbLiveViewEnabled = False
            mxc_Adder2.pbLiveViewEnabled = False
            DifferenceMultiplierControl.pbLiveViewEnabled = False
            PiControllerControl.pbLiveViewEnabled = False

        End If
        ' chk_ExpandControl_DoWork is called on each control after its flag changes, so each
        ' control applies the new live-view state in both branches.
        mxc_SetValue.chk_ExpandControl_DoWork()
        mxc_lActualValue.chk_ExpandControl_DoWork()
        mxc_Adder1.chk_ExpandControl_DoWork()
        mxc_Adder2.chk_ExpandControl_DoWork()

        DifferenceMultiplierControl.chk_ExpandControl_DoWork()
        PiControllerControl.chk_ExpandControl_DoWork()

    End Sub

    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        ' While the form is loading, text boxes are filled by code, so no validation or message
        ' runs.
        If Not bFormCompletelyLoaded Then Exit Sub

        Dim tbo As TextBox = CType(sender, TextBox)

        ' Checks the text against the bounds 11 and -11 and formats it with "0.00" and unit "V".
        ' The message prefix "The set value must not" and the box name are also passed. The
        ' returned text replaces what the user typed.
        tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 11, -11, "The set value must not", "V", "0.00", tbo.Name, False)
    End Sub

    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        ' Passes False to SendModuleParameters, which handles the full parameter send.
        SendModuleParameters(False)
    End Sub

#End Region
    ' ''' Write USB Parameters into the module RAM part <<<
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        ' The FSP070 payload joins the hex mux index of the Dw control and then the Up control.
        ' FSP071 below uses input B before input A. The receiving side depends on this order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue & MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HS_IncomCH_MuxSel", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub


    ''' <summary>
    ''' BuTTon usef to send the parameters of tis form into the module RAM
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        ' Queues the two high-speed channel multiplexer writes, FSP070 and FSP071.
        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
    End Sub

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        ' Passes this form's Name, so the setup routine can tell which module form asked for the
        ' dummy USI connection.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Only number content is allowed to be written into this field
    ''' </summary>
    Private Sub tbo_DAC_Gain_x_TextBoxLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DAC_Gain_4.Leave, tbo_DAC_Gain_3.Leave, tbo_DAC_Gain_1.Leave, tbo_DAC_Gain_2.Leave
        Dim tboCurrentTextbox As TextBox = CType(sender, TextBox)
        ' Drops the first four characters of the control name. For example, "tbo_DAC_Gain_3"
        ' becomes "DAC_Gain_3", and that text is used in the error message and its caption.
        Dim sTextBoxNameCommonPart As String = mod_Functions.mod_Functions_StringRight(tboCurrentTextbox.Name, tboCurrentTextbox.Name.Length - 4)

        ' Limits the gain to the range from 0 up to cdMaxDACGainValue. No unit or format string is
        ' given, unlike the set-value checks.
        tboCurrentTextbox.Text = mod_Strings_CheckAndFormatValue(tboCurrentTextbox.Text, cdMaxDACGainValue, 0, "The " & sTextBoxNameCommonPart & " value must not", "", "", "ZFC DAC " & sTextBoxNameCommonPart, False)

    End Sub

    Private Sub WriteFSP066_FSP067_DAC_Settings()
        ' Collects the four DAC inversion flags at bit indices 0 to 3 into one value, which is
        ' sent with width argument 2 ahead of the mux indices.
        Dim llSummenBit As Long = 0
        llSummenBit = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        llSummenBit = llSummenBit + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        llSummenBit = llSummenBit + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        llSummenBit = llSummenBit + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' The mux indices go in the order DAC4, DAC3, DAC2, DAC1, so the highest channel comes
        ' first. FSP067 below uses the same descending order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(llSummenBit, 2) & _
                               MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                               MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                               MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                               MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' For each DAC, starting with DAC4, the gain is multiplied by 4194304 (2^22) and converted
        ' with CLng. For example, a gain of 1.5 becomes 6291456 and then a 6-width hex string. The
        ' offset follows it and uses the same conversion as the set values.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_4.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_3.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_2.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_1.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub btn_WriteDACConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteDACConfigurationIntoModuleRAM.Click
        ' Queues FSP066 and then FSP067, the source selection before the gain and offset.
        WriteFSP066_FSP067_DAC_Settings()
    End Sub

    ''' <summary>
    ''' Resets the digital-comparator tab: text boxes go to "0.00" and all text boxes and checkboxes
    ''' go back to white.
    ''' </summary>
    Private Sub ComparatorThresholdSetValue_n_Init()
        ' Controls.Controls lists only the direct children of the tab page, so boxes inside a
        ' GroupBox or Panel on the tab are not reset.
        For Each CurrentControl As Control In Me.tab_DigitalComp.Controls
            If TypeOf CurrentControl Is TextBox Then
                CurrentControl.BackColor = Color.White
                ' BackColor is set before Text. When bFormCompletelyLoaded is already True, any
                ' box whose text changes raises TextChanged and becomes LightSalmon. During
                ' loading it stays white.
                CurrentControl.Text = CInt(0).ToString("0.00")
            End If
            If TypeOf CurrentControl Is CheckBox Then
                CurrentControl.BackColor = Color.White
            End If
        Next
    End Sub


    Private Sub tbo_ComparatorThresholdSetValue_n_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValue4.Leave, tbo_ComparatorPosThresholdSetValue3.Leave, tbo_ComparatorPosThresholdSetValue2.Leave, tbo_ComparatorNegThresholdSetValue4.Leave, tbo_ComparatorNegThresholdSetValue3.Leave, tbo_ComparatorNegThresholdSetValue2.Leave, tbo_ComparatorNegThresholdSetValue1.Leave, tbo_ComparatorPosThresholdSetValue1.Leave
        ' No validation while the form is still loading, so values filled in by code do not raise
        ' messages.
        If Not bFormCompletelyLoaded Then Exit Sub

        Dim tbo As TextBox = CType(sender, TextBox)
        ' Removes the "tbo_" prefix. For example, "tbo_ComparatorNegThresholdSetValue2" gives
        ' "ComparatorNegThresholdSetValue2" for the message and caption.
        Dim ComparatorName As String = mod_Functions.mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)

        ' Thresholds are limited to the range from cdComparatorXnMinTreshold up to 10 and
        ' formatted with "0.00" and unit "V". This upper bound is lower than the ±11 used for the
        ' interlock comparator thresholds.
        tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 10, cdComparatorXnMinTreshold, "The " & ComparatorName & " value must not", "V", "0.00", "Comparator threshold settings - " & ComparatorName, False)
    End Sub

    Private Sub tbo_ComparatorThresholdSetValue_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValue4.TextChanged, tbo_ComparatorPosThresholdSetValue3.TextChanged, tbo_ComparatorPosThresholdSetValue2.TextChanged, tbo_ComparatorNegThresholdSetValue4.TextChanged, tbo_ComparatorNegThresholdSetValue3.TextChanged, tbo_ComparatorNegThresholdSetValue2.TextChanged, tbo_ComparatorNegThresholdSetValue1.TextChanged, tbo_ComparatorPosThresholdSetValue1.TextChanged
        If Not bFormCompletelyLoaded Then Exit Sub
        Dim tbo As TextBox = CType(sender, TextBox)
        ' Marks a threshold box as edited after loading. ComparatorThresholdSetValue_n_Init is
        ' what sets it back to white.
        tbo.BackColor = Color.LightSalmon
    End Sub

    Private Sub chk_ComparatorEnable_n_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ComparatorEnable4.CheckedChanged, chk_ComparatorEnable3.CheckedChanged, chk_ComparatorEnable2.CheckedChanged, chk_ComparatorEnable1.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        Dim sCurrentCompName As String = mod_Functions.mod_Functions_StringRight(chk.Name, 1)

        ' The highlight is applied only after loading, but the enable and disable update below
        ' runs on every change, including changes made during loading.
        If bFormCompletelyLoaded Then
            chk.BackColor = Color.LightSalmon
        End If

        ' Called for any of the four checkboxes, so this method must work out the state of every
        ' comparator itself rather than only the one that changed.
        ComparatorEnableDisable_n()
    End Sub
End Class
End Namespace
