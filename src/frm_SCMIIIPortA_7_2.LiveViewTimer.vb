' Polls a hardware module over USB for live measurement data and pushes the sign-comparator
' settings back to it, as one part of a partial form class. A periodic timer tick throttles itself
' according to how full the USB send buffer is. On a tick that runs, it queues read requests for
' whichever tab is selected and refreshes that tab's labels or interlock list from class-level
' fields. The write button queues the DAC settings and then the sign-comparator settings as WR
' commands for the same module position. Every command is addressed through strctModulePosition,
' so that field must hold the form's module before any of these methods run.
Option Explicit On
Option Strict On

Imports ACU_Controls

Imports System.Runtime.InteropServices
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataVisualization.Charting

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' The four high-speed ADC labels are filled on each live tick from FriendClass_dHS_ADC_Value
    ''' entries 1 to 4. ADC1 uses entries 1 and 2, ADC2 uses entries 3 and 4, and entry 0 is not
    ''' read.
    ''' </summary>
    Private WithEvents lbl_HsADC2Value2 As System.Windows.Forms.Label
    Private WithEvents lbl_HsADC2Value1 As System.Windows.Forms.Label
    Private WithEvents lbl_HsADC1Value1 As System.Windows.Forms.Label
    Private WithEvents lbl_HsADC1Value2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Queues three WR commands in a fixed order: the input selection, then the difference
    ''' multiplier, then the comparator settings. Each payload is a hex string built from the
    ''' current state of the form's controls.
    ''' </summary>
    Friend Sub WriteSignComp_Settings()
        Dim dcAdditionalBitValue As Int64 = 0


        ' The payload is input 2's hex selection followed by input 1's. Swapping the operands
        ' would swap which input lands in the leading part of the string.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                          "FSP104_USI_Slave_1_SignCompInputsSel", mux_SignCompInput2.f_sMuxSelectedIndexAsHexValue + mux_SignCompInput1.f_sMuxSelectedIndexAsHexValue())
        ' Sends the multiplier exactly as the DeltaMult control formats it. No range check is made
        ' here.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                        "FSP105_DifferenceCalculatorMultiplier_SigComp_USI_Slave_1", DeltaMult_SignComp.f_sMultiplierAsHexValue)

        ' The comparator-activated flag is turned into a bit value at position 0. That value is
        ' formatted as a two-character hex prefix, and the comparator limit string is appended
        ' after it.
        dcAdditionalBitValue = mod_Functions_GenerateBitValue(0, compCtrl_SignalsCompatator.pbchk_ComparatorActivated)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                        "FSP106_SigCompSettings_USI_Slave_1",
                                          mod_Convert_LongToHexString(dcAdditionalBitValue, 2) + compCtrl_SignalsCompatator.f_sFSPxxx_ComparatorLimits())
    End Sub

    ''' <summary>
    ''' The DAC settings are queued before the sign-comparator settings, so the send buffer receives
    ''' them in that order.
    ''' </summary>
    Private Sub btn_WriteModuleCfgTabParamIntoRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteModuleCfgTabParamIntoRAM.Click

        WriteDAC_Settings()
        WriteSignComp_Settings()

    End Sub

    ''' <summary>
    ''' Runs on every tick, but does work only while the device is open, no flash programming is
    ''' active and no parameter write is filling the send buffer. Because VB's And does not
    ''' short-circuit, every operand in these conditions is evaluated, including GetActiveWindow.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer100ms.Tick
        Dim iLoopCounter As Integer
        Dim iInterlockNumber As Integer

        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' Throttles polling by buffer load. With the buffer at 30 percent, the counter climbs
            ' 0 to 30 over 30 ticks, so the body runs on every 31st tick. At 0 percent the test
            ' passes every tick and the body runs each time.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' Resets the count so the next run waits again for the counter to reach the
                ' buffer's fill level at that moment.
                iSkipTimerExecutionCounter = 0
                ' Polls only when the form is not minimized, is the active window, and the
                ' module's attribute word has bit &H10000 set. Convert.ToBoolean yields True for
                ' any nonzero masked value.
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then
                    ' Dispatches on the selected tab's name. A tab with no matching case, or a tab
                    ' whose live-view box is unchecked, queues nothing on this tick.
                    Select Case Tab_Control_Select.SelectedTab.Name
                        Case TabEnvironmentData.Name
                            ' The environment tab issues seven read requests and then redraws
                            ' every voltage, temperature, ADC and comparator label.
                            If chk_EnvironmentLiveView.Checked Then
                                ' These calls only queue requests. The labels below are drawn from
                                ' the FriendClass_ fields as they stand now, not from anything
                                ' these calls return.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", "")

                                ' Decodes the module status into class state before the labels are
                                ' drawn.
                                DecodeFSP001()

                                ' Voltages are shown with two decimals and a V suffix. For
                                ' example, 3.298 is shown as "3.30V".
                                lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos12_0V.Text = Format(FriendClass_dModuleDigitalPowerPos12_0V, "0.00") + "V"
                                lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") + "V"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") + "V"
                                lbl_ModuleAnalogPowerPos2_75V.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") + "V"

                                ' Each supply label is coloured by comparing its value with that
                                ' rail's max and min limits. The coral and green colours are
                                ' passed in that order to mod_Functions_CheckValueSetColor.
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos12_0V, dMaxModuleDigitalPowerPos12_0V, dMinModuleDigitalPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                ' Temperatures use the "00" format, so 7.6 is shown as "08°C". The
                                ' value is rounded to a whole number with at least two digits.
                                lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") + "°C"
                                lbl_FPGATemperatureValue.Text = Format(FriendClass_dFPGATemperatureValue, "00") + "°C"
                                lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") + "°C"

                                ' Temperature limits come from the FriendClass_ min and max
                                ' fields, whereas the supply rails use the dMax and dMin fields.
                                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue, FriendClass_dMaxFPGATemperatureValue, FriendClass_dMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, FriendClass_dMaxRegulatorTemperatureValue, FriendClass_dMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                lbl_HsADC1Value1.Text = Format(FriendClass_dHS_ADC_Value(1), "0.00") + "V"
                                lbl_HsADC1Value2.Text = Format(FriendClass_dHS_ADC_Value(2), "0.00") + "V"
                                lbl_HsADC2Value1.Text = Format(FriendClass_dHS_ADC_Value(3), "0.00") + "V"
                                lbl_HsADC2Value2.Text = Format(FriendClass_dHS_ADC_Value(4), "0.00") + "V"

                                ' Comparator indices 0 to 6 map to label suffixes 1 to 7. For
                                ' example, index 0 fills lbl_ComparatorModuleDirectValue1.
                                For iLoopCounter = 0 To 6
                                    ' Labels are found by name among TabEnvironmentData's own
                                    ' Controls. If a name is absent, Item returns Nothing and
                                    ' setting Text throws. If the control is not a Label,
                                    ' DirectCast throws.
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dPosAdjustedThresholdValue, "0.00") + "V"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dNegAdjustedThresholdValue, "0.00") + "V"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dDirectMeasuredValue, "0.00") + "V"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dFilteredMeasuredValue, "0.00") + "V"

                                    ' Comparator labels are always set to green while live view is
                                    ' on. Their values are never checked against limits.
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                Next

                            Else

                                ' With live view off, every value label shows "---" on a coral
                                ' background. This keeps readings from an earlier tick from
                                ' appearing current.
                                lbl_ModuleDigitalPowerPos1_2V.Text = "---"
                                lbl_ModuleDigitalPowerPos2_5V.Text = "---"
                                lbl_ModuleDigitalPowerPos3_3V.Text = "---"
                                lbl_ModuleDigitalPowerPos5_0V.Text = "---"
                                lbl_ModuleDigitalPowerPos12_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos12_0V.Text = "---"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos2_75V.Text = "---"

                                lbl_ModuleDigitalPowerPos1_2V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos12_0V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = ProjectWideConstants.cColorLightCoral

                                lbl_EnvironmentTemperatureValue.Text = "---"
                                lbl_FPGATemperatureValue.Text = "---"
                                lbl_RegulatorTemperatureValue.Text = "---"

                                lbl_EnvironmentTemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_FPGATemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_RegulatorTemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral

                                ' Blanks the same 28 comparator labels (seven indices, four kinds
                                ' each) that the live branch fills, using the same name lookup.
                                For iLoopCounter = 0 To 6
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"

                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                Next

                            End If
                        Case TabControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked Then
                                ' Only queues the two controller reads. This tab's display is not
                                ' refreshed by this method.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                            End If
                        Case TabInterlockConfiguration.Name
                            If Not Me.WindowState = FormWindowState.Minimized Then
                                ' Interlock polling is controlled by the list control's own
                                ' live-view box, not by a checkbox on the form.
                                If InterlocklistControl.pbchk_LiveView_Checked Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")

                                    ' The loop runs from 0 up to and including
                                    ' FriendClass_ciNumberOfModuleInterlocks. For each interlock,
                                    ' the control's properties are set first and
                                    ' CopyInterlockActualValuesIntoInterlockList is called last,
                                    ' because that call reads the properties just assigned.
                                    For iInterlockNumber = 0 To FriendClass_ciNumberOfModuleInterlocks
                                        Select Case iInterlockNumber
                                            Case 0, 2, 4, 6, 8, 10, 12, 14
                                                ' An even interlock n shows the positive threshold
                                                ' of comparator n/2. For example, interlock 14 reads
                                                ' comparator 7. The division is exact for even n, so
                                                ' CInt does not round.
                                                iLoopCounter = CInt(iInterlockNumber / 2)
                                                iLoopCounter = iLoopCounter
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iLoopCounter).dPosAdjustedThresholdValue
                                            Case 1, 3, 5, 7, 9, 11, 13, 15
                                                ' An odd interlock n shows the negative threshold of
                                                ' comparator (n-1)/2. For example, interlock 5 reads
                                                ' comparator 2. Subtracting 1 first keeps the
                                                ' division exact. A number above 15 matches neither
                                                ' case and keeps the previous iteration's value.
                                                iLoopCounter = CInt((iInterlockNumber - 1) / 2)
                                                iLoopCounter = iLoopCounter
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iLoopCounter).dNegAdjustedThresholdValue
                                        End Select
                                        'get not pending status
                                        InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iInterlockNumber).bInterlockNotPending
                                        'get not memorized status
                                        InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iInterlockNumber).bInterlockNotMemorized
                                        'get armed status
                                        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iInterlockNumber).bInterlockArmedByHWJumperActualValue
                                        'set interlock bit index
                                        InterlocklistControl.piInterlockBitIndex = iInterlockNumber
                                        'set actual interlock values into interlock list
                                        InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                    Next iInterlockNumber
                                    'refresh list
                                    InterlocklistControl.RefreshInterlockList()
                                End If
                            End If
                        ' The module-configuration tab queues the sign-comparator monitoring read.
                        ' It is gated by chk_ControllerLiveView, the same checkbox the controller
                        ' tab uses.
                        Case TabModuleConfiguration.Name
                            If chk_ControllerLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_SigCompMonitoring_USI_Slave_1", "")
                            End If
                    End Select
                End If
            Else
                ' Ticks skipped while the buffer is loaded only advance the counter. Nothing is
                ' queued or redrawn on those ticks.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If
        End If
    End Sub
End Class
End Namespace
