' Builds and sends the interlock masks and the interlock select multiplexer, keeps the
' opto-extension interlock bits in step with their checkbox, sets up the controller-tab
' multiplexers and controls, and sends the two set values. InterlocklistControl is used like a
' cursor: code sets piInterlockBitIndex, calls ReadInterlockDataFromInterlockList(-1), and then
' reads or changes that bit's properties; changes are stored back with
' CopyInterlockIntoInterlockList. Each routine that writes to the module formats its values as hex
' strings and queues them with mod_Events_WriteIntoUSBSendBuffer under a named parameter, together
' with the module's USI and module numbers from strctModulePosition.
Option Explicit On
Option Strict On

Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Structs

Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form

#Region " Variable declarations "

#End Region

#Region "Control and Monitoring Configuration - Interlocks"
    ''' <summary>
    ''' Changing the time unit reuses the delay text box's Leave handler, so the delay value is
    ''' processed again under the newly selected unit without the user having to leave the text box.
    ''' </summary>
    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Walks every interlock bit and adds the value from mod_Functions_GenerateBitValue for that
    ''' bit into three separate masks (pending, memorized, conditionally enabled). It then queues
    ''' them as one FSP011 write. The bit index must be selected and the bit read before its flags
    ''' are used, because the control's properties still describe the previously read bit until
    ''' then.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' The masks are Long (64-bit) because indices 32 to 35 are handled below, and those bits
        ' would not fit in a 32-bit Integer.
        Dim llChangedInterlockMaskMemorized As Long = 0
        Dim llChangedInterlockMaskPending As Long = 0
        Dim llChangedInterlockMaskConditionallyEnabled As Long = 0
        For liInterlockBitIndex As Integer = 0 To ciNumberOfModuleInterlocks - 1 ' Go thru all interlock bits in the list
            ' The selected index is a property shared with every other routine that reads the
            ' list, so after this loop it is left at the last bit.
            InterlocklistControl.piInterlockBitIndex = liInterlockBitIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' With the opto extension module not connected, bits 32 to 35 are forced on in all
            ' three masks, whatever their stored settings. For example, index 33 with the box
            ' unchecked takes this branch and adds GenerateBitValue(33, True) to each mask, while
            ' index 31 or 36 goes to the Else branch.
            If chk_OptoExtensionModuleConnected.Checked = False And liInterlockBitIndex > 31 And chk_OptoExtensionModuleConnected.Checked = False And liInterlockBitIndex < 36 Then
                ' grenade ON
                llChangedInterlockMaskPending += mod_Functions_GenerateBitValue(liInterlockBitIndex, True)
                llChangedInterlockMaskMemorized += mod_Functions_GenerateBitValue(liInterlockBitIndex, True)
                llChangedInterlockMaskConditionallyEnabled += mod_Functions_GenerateBitValue(liInterlockBitIndex, True)
            Else
                ' The pending and memorized masks use the inverse of the capture flags, so a bit
                ' is passed as True when capturing is off. The conditionally-enabled mask uses its
                ' flag as it is.
                llChangedInterlockMaskPending += mod_Functions_GenerateBitValue(liInterlockBitIndex, Not InterlocklistControl.pbCapturePendingInterlock)
                llChangedInterlockMaskMemorized += mod_Functions_GenerateBitValue(liInterlockBitIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
                llChangedInterlockMaskConditionallyEnabled += mod_Functions_GenerateBitValue(liInterlockBitIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If
        Next
        ' The new interlock model sends three 10-digit hex fields in the order conditionally
        ' enabled, memorized, pending (30 characters). The other model sends only memorized
        ' followed by pending (20 characters), so the field order must match what the module
        ' expects.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(llChangedInterlockMaskConditionallyEnabled, 10) + mod_Convert_LongToHexString(llChangedInterlockMaskMemorized, 10) + mod_Convert_LongToHexString(llChangedInterlockMaskPending, 10))
        Else ' OTE1501-11
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(llChangedInterlockMaskMemorized, 10) + mod_Convert_LongToHexString(llChangedInterlockMaskPending, 10))
        End If
    End Sub

    ''' <summary>
    ''' Sends three interlock bit numbers as 2-digit hex fields, in the fixed order main contactor,
    ''' PSS, external controller lock. Each number is first passed through
    ''' mod_Functions_CheckSmallerZero before it is formatted.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) + mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) + mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Keeps interlock bits 32 to 35 in line with the opto extension checkbox. Each bit is marked
    ''' in use exactly when the box is checked. Checking gives the bit type 3; unchecking resets it
    ''' to type 0 and clears both capture flags, the digital filter and the conditional enable. Each
    ''' bit is written back to the list inside the loop, and the list is redrawn only once after all
    ''' four bits are done.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged

        For piInterlockBitIndex As Integer = 32 To 35
            InterlocklistControl.piInterlockBitIndex = piInterlockBitIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked 'grenade

            If chk_OptoExtensionModuleConnected.Checked = True Then
                InterlocklistControl.piInterlockType = 3 ' Set type to Grenade
            Else
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False  ' Do not stop pending
                InterlocklistControl.pbCaptureMemorizedInterlock = False ' Do not stop memorizing
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False ' Do not enable digital filter
                InterlocklistControl.pbInterlockConditionallyEnabled = False ' Do not enable the interlock
            End If
            ' The special-function lists are updated from the bit's new settings before the bit is
            ' copied back into the interlock list.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()
        Next
        InterlocklistControl.DrawInterlockListNew()
        ' Redraws the list and refreshes the user boxes after all four bits have been updated,
        ' rather than once per bit.
        InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)

    End Sub

    ''' <summary>
    ''' Runs when the interlock list control raises UpdateInterlockList. It copies the displayed
    ''' names of the even bits 0, 2, 4, 6 and 8 into comparator labels CH1 to CH5 in that order. As
    ''' a side effect, the selected bit index is left at 8.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        'Update the 5 comparator boxes
        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH2.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH3.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH5.Text = InterlocklistControl.psInterlockTFTDisplayedName
    End Sub
#End Region

#Region "Control and Monitoring Configuration - Controller Configuration"

    ''' <summary>
    ''' Resets every multiplexer control to its option list and selects index 0, which is "Disabled"
    ''' in every list. The position of an item in each list is its selection index, so inserting or
    ''' reordering items changes what a stored index means. The set-value multiplexers have 5
    ''' entries, the actual-value ones 7 and the PWM ones 5. Each block ends with
    ''' ChangeAllFieldBackColorsToUnchangedFieldContent so the defaults show as unchanged.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        With MuxControlSetValueC1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_USI_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_USI_Sl1_Received(20b)/2")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set Value Contr.1"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With MuxControlActualValueC1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("ExtSPI_3_ADC_1_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_2_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_3_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_4_SigScaled(16b)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual Value Contr.1"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With MuxControlSetValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_USI_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_USI_Sl1_Received(20b)/2")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set Value Contr.2"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With MuxControlActualValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("ExtSPI_3_ADC_1_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_2_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_3_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_4_SigScaled(16b)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual Value Contr.2"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With MuxControlSetValueC3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_USI_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_USI_Sl1_Received(20b)/2")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set Value Contr.3"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With MuxControlActualValueC3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("ExtSPI_3_ADC_1_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_2_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_3_SigScaled(16b)")
            .pcboMuxItems.Add("ExtSPI_3_ADC_4_SigScaled(16b)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual Value Contr.3"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With MuxControlSetValuePWM1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("UdCorrValue_C1")
            .pcboMuxItems.Add("Feed Forward Adder C1 Output")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "PWM Set Value 1"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' Unlike PWM Set Value 1, this control and PWM Set Value 3 hide the inverted-output
        ' checkbox.
        With MuxControlSetValuePWM2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("UdCorrValue_C2")
            .pcboMuxItems.Add("Feed Forward Adder C2 Output")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "PWM Set Value 2"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With MuxControlSetValuePWM3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("UdCorrValue_C3")
            .pcboMuxItems.Add("Feed Forward Adder C3 Output")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "PWM Set Value 3"
            .piMuxSelectedIndex = 0
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' The PWM control starts at an output frequency of 2.0 with a Uo range of -10 to +10.
        With PwmControlVariableFrequenz_7_1
            .pbchk_ExpandControl = False
            .pdOutputFrequency = 2.0
            .pdUoMaxValue = +10
            .pdUoMinValue = -10
            .psControlName = "PWM Control"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With PiControllerControl1
            .pbchk_ExpandControl = False
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With PiControllerControl2
            .pbchk_ExpandControl = False
            .psControlName = "PI Controller 2"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With PiControllerControl3
            .pbchk_ExpandControl = False
            .psControlName = "PI Controller 3"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        ' Setting True and then False makes sure CheckedChanged is raised and the box ends
        ' unchecked. A single assignment of False would raise no event if the box were already
        ' unchecked.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

        ' ComboBox sind nicht mehr angezeigt
        With UdCorrectionControlC1
            ' All three Ud correction controls start inactive and are then marked as unchanged.
            .pbUdCorrectionActive = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With UdCorrectionControlC2
            .pbUdCorrectionActive = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With UdCorrectionControlC3
            .pbUdCorrectionActive = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

    End Sub

    ''' <summary>
    ''' Runs the shared Leave handler first so the text is checked against the ±11 limit and
    ''' reformatted, then converts the text and queues it as FSP030. The ±11 bounds passed to the
    ''' converter match that limit, and the last argument is a step of 11 / 2^31, about 5.12e-9.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click

        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)   'check that the limits are not exceeded.

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 11 / 2 ^ 31))  ' adapted to FCY

    End Sub

    ''' <summary>
    ''' Same sequence as set value A, but for text box B and parameter FSP031.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click

        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)   'check that the limits are not exceeded.

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 11 / 2 ^ 31))   ' adapted to FCY

    End Sub

    ''' <summary>
    ''' Shared Leave handler for both set-value text boxes, and also called directly by the send
    ''' buttons. The control name minus its first four characters is used in the message; for
    ''' example, "tbo_SetValueA" (13 characters) gives the rightmost 9, "SetValueA".
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim tbo_sender As TextBox = CType(sender, TextBox)
        Dim sName As String = mod_Functions_StringRight(tbo_sender.Name, tbo_sender.Name.Length - 4) ' This removes the leading "tbo_" from the control name

        ' While the form is still loading nothing is checked, so the text stays unchanged and the
        ' send buttons would use it without reformatting.
        If bFormCompletelyLoaded Then   'do not check the value while loading, otherwise you'll have problems with the oscilloscope E.G.
            ' The value is limited to -11 to 11 with unit "V" and format "0.00", and the text box
            ' receives the string returned by the check.
            tbo_sender.Text = mod_Strings_CheckAndFormatValue(tbo_sender.Text, 11, -11, "The " & Chr(34) & sName & Chr(34) & " must not", "V", "0.00", sName, False)
        End If

    End Sub

    ''' <summary>
    ''' Only delegates; all controller-tab parameters are sent by SendControllerConfigTabParameters.
    ''' </summary>
    Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteControllerConfigurationIntoModuleRAM.Click
        SendControllerConfigTabParameters()
    End Sub

#End Region

End Class
End Namespace
