' Queues this module's live-view reads and its sign comparator writes through
' mod_Events_WriteIntoUSBSendBuffer, always addressing the USI and module numbers held in
' strctModulePosition. The tick handler first checks the USB connection, flashing and
' parameter-writing state, and slows itself down according to how full the send buffer is. It then
' serves only the selected tab: it queues RD requests and refreshes labels or the interlock list
' from FriendClass_ fields that it reads but does not set. The write button queues the DAC
' settings and then the sign comparator settings as WR requests.
Option Explicit On
Option Infer Off

Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


#Region "Properties"

    'friend test

#End Region

#Region "Designer"

#End Region

#Region "Configuration Settings"

#End Region

#Region "Interlock configuration"

#End Region

#Region "ComparatorConfiguration"

    ''' <summary>
    ''' Queues three WR requests for the sign comparator: the input selection, the difference
    ''' multiplier and the settings word.
    ''' </summary>
    Private Sub WriteSignComp_Settings()
        Dim lValues As Long = 0

        ' The hex index of input 2 is placed before that of input 1, so both selectors travel in
        ' one value in that order; swapping the operands would swap the inputs.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_USI_Slave_1_SignCompInputsSel", mux_SignCompInput2.f_sMuxSelectedIndexAsHexValue & mux_SignCompInput1.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP105_DifferenceCalculatorMultiplier_SigComp_USI_Slave_1", DeltaMult_SignComp.f_sMultiplierAsHexValue)
        lValues = mod_Functions_GenerateBitValue(0, compCtrl_SignalsCompatator.pbchk_ComparatorActivated)
        ' The activation flag goes through mod_Functions_GenerateBitValue with 0 as its first
        ' argument and becomes exactly two hex characters, and the limits string from
        ' compCtrl_SignalsCompatator is appended after them.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_SigCompSettings_USI_Slave_1", mod_Convert_LongToHexString(lValues, 2) & compCtrl_SignalsCompatator.f_sFSPxxx_ComparatorLimits)
    End Sub

#End Region

#Region "PowerPathConfiguration"

    ''' <summary>
    ''' The DAC settings are queued first and the sign comparator settings second, so their write
    ''' requests enter the send buffer in that order.
    ''' </summary>
    Private Sub btn_WriteModuleCfgTabParamIntoRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteModuleCfgTabParamIntoRAM.Click

        WriteDAC_Settings()
        WriteSignComp_Settings()

    End Sub

#End Region

#Region "Update LiveView"

    ''' <summary>
    ''' On each timer tick, queues read requests for the visible tab and redraws that tab from the
    ''' values already held in the FriendClass_ fields.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

        ' If any of the three conditions fails, the tick does nothing and
        ' iSkipTimerExecutionCounter keeps its value, so throttling picks up from the same count
        ' once the link is free again.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then 'is USB connection established, currently flashing ?
            ' Skips ticks until the counter reaches the send buffer fill value. For example, at 30
            ' the counter climbs from 0 to 30 over 30 skipped ticks and the 31st tick does the
            ' work, while at 0 every tick does; the fuller the buffer, the rarer the reads.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then

                'timer action ... will be executed only if the USB SendBuffer is less than 80% filled
                iSkipTimerExecutionCounter = 0 'reset

                'ask for live view data only of the selected tab, not the invisible ones
                'only ask for live view data if active application has the focus, if the form isn't minimized and if the module is able to handle live view mode
                If Not (WindowState = FormWindowState.Minimized) And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then

                    ' Tabs are matched by Name, so every tab page needs a distinct Name for the
                    ' right case to run.
                    Select Case Tab_Control_Select.SelectedTab.Name 'read out active configuration control

                        Case TabEnvironmentData.Name
                            If chk_EnvironmentLiveView.Checked = True Then

                                ' Seven reads are queued for this tab on every working tick, and
                                ' nothing here waits for their answers.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", "")

                                ' DecodeFSP001 and all the label updates below use the
                                ' FriendClass_ values as they stand when this line runs, not
                                ' results of the reads queued just above.
                                DecodeFSP001()

                                ' Voltages are shown with two decimals and a V suffix; for
                                ' example, 3.2964 is shown as 3.30V.
                                lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos12_0V.Text = Format(FriendClass_dModuleDigitalPowerPos12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos2_75V.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") & "V"
                                ' Each supply label is coloured by
                                ' mod_Functions_CheckValueSetColor from its value, its maximum,
                                ' its minimum and the coral and green colours, with the maximum
                                ' passed before the minimum and each label using its own limit
                                ' pair.
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                ' The minimum for this supply is held in
                                ' dMinModuleDigitalPowerPos12_0V.
                                lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos12_0V, dMaxModuleDigitalPowerPos12_0V, dMinModuleDigitalPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                ' Temperatures are rounded to whole degrees with at least two
                                ' digits: 7.6 shows as 08°C and 45.2 as 45°C.
                                lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") & "°C"
                                lbl_FPGATemperatureValue.Text = Format(FriendClass_dFPGATemperatureValue, "00") & "°C"
                                lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"
                                ' Temperature limits come from the FriendClass_dMax and
                                ' FriendClass_dMin fields, whereas the supply limits above come
                                ' from the dMax and dMin fields.
                                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue, FriendClass_dMaxFPGATemperatureValue, FriendClass_dMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, FriendClass_dMaxRegulatorTemperatureValue, FriendClass_dMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                ' Elements 1 to 4 of FriendClass_dHS_ADC_Value feed two labels for
                                ' each of two ADCs; element 0 is not shown.
                                lbl_HsADC1Value1.Text = Format(FriendClass_dHS_ADC_Value(1), "0.00") & "V"
                                lbl_HsADC1Value2.Text = Format(FriendClass_dHS_ADC_Value(2), "0.00") & "V"
                                lbl_HsADC2Value1.Text = Format(FriendClass_dHS_ADC_Value(3), "0.00") & "V"
                                lbl_HsADC2Value2.Text = Format(FriendClass_dHS_ADC_Value(4), "0.00") & "V"

                                ' Walks comparator modules 0 to 6, whose labels carry the suffixes
                                ' 1 to 7 built by Format(i + 1, "0"), so module 0 feeds
                                ' lbl_ComparatorModuleDirectValue1. The lookup by name searches
                                ' only the direct children of TabEnvironmentData, so these labels
                                ' must sit directly on that tab; a missing name yields Nothing and
                                ' the property access throws.
                                For i As Integer = 0 To 6

                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(i).dPosAdjustedThresholdValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(i).dNegAdjustedThresholdValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(i).dDirectMeasuredValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(i).dFilteredMeasuredValue, "0.00") & "V"

                                    ' Comparator labels get no range check and turn green whenever
                                    ' live data is shown.
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen

                                Next i

                            Else 'show dashes if PC isn't communicating live with the module
                                ' This branch runs on every working tick while the box is
                                ' unchecked and queues no reads, so the labels are repeatedly
                                ' reset to dashes on coral.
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

                                ' The same seven label sets and naming rule apply as in the live
                                ' branch above.
                                For i As Integer = 0 To 6

                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).Text = "---"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).Text = "---"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), Label).Text = "---"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), Label).Text = "---"

                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

                                Next i

                            End If

                        Case TabControllerConfiguration.Name

                            ' The controller tab only queues its two reads here; this tick updates
                            ' no controller labels.
                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                            End If

                        Case TabInterlockConfiguration.Name 'InterlockConfiguration

                            If (WindowState = FormWindowState.Minimized) = False Then
                                ' Interlock live view is switched by the check box inside
                                ' InterlocklistControl, not by a check box on this form.
                                If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")

                                    ' Holds the comparator index for the current bit; for bits in
                                    ' Case Else it is neither changed nor used.
                                    Dim AssignedComparatorIndex As Integer

                                    ' The upper bound is inclusive, so
                                    ' FriendClass_ciNumberOfModuleInterlocks + 1 bits are
                                    ' processed and FriendClass_strctInterlockData needs that many
                                    ' entries.
                                    For InterlockBitCounter As Integer = 0 To FriendClass_ciNumberOfModuleInterlocks

                                        ' Pairs interlock bits with comparators: an even bit n
                                        ' takes the positive threshold of comparator n / 2, and an
                                        ' odd bit takes the negative threshold of comparator (n -
                                        ' 1) / 2. For example, bits 4 and 5 both map to comparator
                                        ' 2, positive then negative. Bits above 15 fall into Case
                                        ' Else and keep the previous bit's comparator value.
                                        Select Case InterlockBitCounter
                                            Case 0, 2, 4, 6, 8, 10, 12, 14
                                                AssignedComparatorIndex = CInt(InterlockBitCounter / 2)
                                                AssignedComparatorIndex = AssignedComparatorIndex
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(AssignedComparatorIndex).dPosAdjustedThresholdValue
                                            Case 1, 3, 5, 7, 9, 11, 13, 15
                                                AssignedComparatorIndex = CInt((InterlockBitCounter - 1) / 2)
                                                AssignedComparatorIndex = AssignedComparatorIndex
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(AssignedComparatorIndex).dNegAdjustedThresholdValue
                                            Case Else

                                        End Select


                                        ' The per-bit properties and piInterlockBitIndex are all
                                        ' set before the copy call for the same bit, so that call
                                        ' sees this bit's values.
                                        InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(InterlockBitCounter).bInterlockNotPending
                                        InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(InterlockBitCounter).bInterlockNotMemorized
                                        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(InterlockBitCounter).bInterlockArmedByHWJumperActualValue

                                        InterlocklistControl.piInterlockBitIndex = InterlockBitCounter
                                        InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()

                                    Next InterlockBitCounter

                                    ' The list is redrawn once, after every bit has been copied,
                                    ' rather than once per bit.
                                    InterlocklistControl.RefreshInterlockList()
                                End If
                            End If

                        ' The FSP109 monitoring read on this tab is switched by
                        ' chk_ControllerLiveView.
                        Case TabModuleConfiguration.Name
                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_SigCompMonitoring_USI_Slave_1", "")
                            End If

                        ' Any other tab queues nothing.
                        Case Else
                    End Select

                End If

            Else
                ' A skipped tick only advances the counter, as described in the throttling rule
                ' above.
                iSkipTimerExecutionCounter += 1
            End If
        End If

    End Sub

#End Region

End Class
End Namespace
