' Decodes hexadecimal reply strings from one module's FSP reads and shows them on the form as
' text, volts or degrees, colouring each label green or coral against a bound. Each reply arrives
' as event data carrying a USI number, a module number, an FSP code and a hex string. Only replies
' for the module in strctModulePosition are used, and the FSP code selects a branch that slices
' the string at fixed offsets. Most branches act only while chk_EnvironmentLiveView is checked.
' Branches share state through strctComparatorModule and through label text that one reply writes
' and a later reply reads back as a bound (FSP054 for FSP053, FSP051 for FSP052, FSP070 for
' FSP060), so a colour is only as current as the last reply of the other kind.
Option Strict On
Option Explicit On


Imports ACU_Controls
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants


Namespace Power_Config_Advanced
Partial Friend Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

#Region "Eigene Eventhandler"
    'Eigener Eventhandler
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        ' Replies come in for every USI and module, so only those whose USI number and module
        ' number both match strctModulePosition are evaluated. Any other reply leaves the form
        ' untouched.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then
            ' Each Case calls mod_Convert_FSPStringIntoInteger with a fixed FSP name, and the
            ' first match wins. An FSP code with no matching Case is ignored. Every branch slices
            ' e.sData at fixed character offsets, so a string shorter than the branch expects
            ' makes Substring throw an ArgumentOutOfRangeException.
            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    If chk_EnvironmentLiveView.Checked Then
                        ' The whole of e.sData is parsed as one hexadecimal number. A non-hex
                        ' character makes Convert.ToUInt64 throw a FormatException, and more than
                        ' 16 hex digits overflow.
                        Dim uintValue As UInt64

                        'convert the string into an uint64 value
                        uintValue = Convert.ToUInt64(e.sData, 16)            'Actual the module status consists only of one byte

                        ' The controller-enable label gets a fixed green "not used" on every
                        ' status reply, whatever the data holds.
                        lbl_ControllerEnable.BackColor = cColorLightGreen
                        lbl_ControllerEnable.Text = "not used"

                        ' Each flag is tested by bit position through
                        ' mod_Functions_CheckIfSpecificBitIsSet. A set bit shows the green
                        ' good-state text and a clear bit the coral fault text. Bits 8, 5, 2 and 1
                        ' are tested independently, so any combination can be shown.
                        If mod_Functions_CheckIfSpecificBitIsSet(uintValue, 8) Then
                            lbl_USIInHighspeed.BackColor = cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uintValue, 5) Then
                            lbl_TripLine.BackColor = cColorLightGreen
                            lbl_TripLine.Text = "Tripline OK"
                        Else
                            lbl_TripLine.BackColor = cColorLightCoral
                            lbl_TripLine.Text = "Tripline tripped"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uintValue, 2) Then
                            lbl_ModuleReady.BackColor = cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(uintValue, 1) Then
                            lbl_CheckSum.BackColor = cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If

                    End If

                ' Unlike most branches, the interlock reply is evaluated whether or not live view
                ' is checked, because it feeds the interlock list control rather than the
                ' environment tab.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    Dim value16ActualInterlocks As UInt64
                    Dim value16PendingInterlocks As UInt64
                    Dim i As Integer

                    ' Debug.Print is compiled only into debug builds, so this echo of the raw
                    ' reply does nothing in a release build.
                    Debug.Print(e.sData)

                    ' The reply starts with two 16-bit words of four hex digits each: characters 0
                    ' to 3 hold the actual interlocks and 4 to 7 the pending ones. For example,
                    ' "00030001" gives actual 0x0003 and pending 0x0001.
                    value16ActualInterlocks = Convert.ToUInt64(e.sData.Substring(0, 4), 16)
                    value16PendingInterlocks = Convert.ToUInt64(e.sData.Substring(4, 4), 16)

                    ' Interlock row i is paired with bit i of both words, so the 16 rows match the
                    ' 16 bits of each word.
                    For i = 0 To 15

                        ' The pending bit is passed before the actual bit, the reverse of the
                        ' order in which the two words appear in the reply.
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i, Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(value16PendingInterlocks, i)), Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(value16ActualInterlocks, i)))
                    Next

                    'Refresh the content in the interlocklist
                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    Dim idxData As Integer
                    ' The four comparator serials are stored in reverse. Slot 3 takes the field at
                    ' offset 16 and slot 0 the field at offset 52, so label 01 ends up showing the
                    ' field nearest the end of the reply.
                    Dim aSerialNumberFromModule(4) As String

                    If chk_EnvironmentLiveView.Checked Then

                        ' Serial fields are eight characters each and start twelve characters
                        ' apart, beginning at offset 4: the extension at 4, the comparators at 16,
                        ' 28, 40 and 52, and the AIM at 64. The reply must therefore hold at least
                        ' 72 characters.
                        lbl_ExtesionReadModuleSN.Text = e.sData.Substring(4, 8)
                        aSerialNumberFromModule(3) = e.sData.Substring(16, 8)
                        aSerialNumberFromModule(2) = e.sData.Substring(28, 8)
                        aSerialNumberFromModule(1) = e.sData.Substring(40, 8)
                        aSerialNumberFromModule(0) = e.sData.Substring(52, 8)
                        lbl_AIMReadModuleSN.Text = e.sData.Substring(64, 8)

                        For idxData = 1 To 4
                            ' The string indexer of a ControlCollection searches only direct
                            ' children and returns Nothing when no name matches, which would make
                            ' the .Text access throw. The labels and text boxes with the suffixes
                            ' 01 to 04 must therefore sit directly on tab_EnvironmentData.
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & idxData.ToString("00")), Label).Text = aSerialNumberFromModule(idxData - 1)

                            ' The comparison is an exact, case-sensitive string match against the
                            ' serial typed in the text box, so extra spaces or a different letter
                            ' case show coral.
                            If CType(tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & idxData.ToString("00")), Label).Text = CType(tab_EnvironmentData.Controls("tbo_ComparatorExpectedModuleSN" & idxData.ToString("00")), TextBox).Text Then
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & idxData.ToString("00")), Label).BackColor = cColorLightGreen
                            Else
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & idxData.ToString("00")), Label).BackColor = cColorLightCoral
                            End If
                        Next

                        ' The extension and AIM serials follow the same exact-match rule as the
                        ' comparator serials.
                        If lbl_ExtesionReadModuleSN.Text = tbo_ExtesionExpectedModuleSN.Text Then
                            lbl_ExtesionReadModuleSN.BackColor = cColorLightGreen
                        Else
                            lbl_ExtesionReadModuleSN.BackColor = cColorLightCoral
                        End If

                        If lbl_AIMReadModuleSN.Text = tbo_AIMExpectedModuleSN.Text Then
                            lbl_AIMReadModuleSN.BackColor = cColorLightGreen
                        Else
                            lbl_AIMReadModuleSN.BackColor = cColorLightCoral
                        End If

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP050_AIM_PowerSupplyValues")

                    If chk_EnvironmentLiveView.Checked Then
                        ' Each supply is a signed 16-bit count of four hex digits, and
                        ' Convert.ToInt16 with base 16 reads it as two's complement, so "FFFF" is
                        ' -1. One count is 10/32768 V: "0800" is 2048 counts and gives 0.625 V.
                        ' The range runs from -10 V at "8000" to just under +10 V.
                        Dim dAnalogPowerPos2_75V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125)     ' LSB = 0,00030517578125V     AnalogPowerPos2.75V
                        ' The two 12 V rails are also multiplied by 1.524, about the reciprocal of
                        ' the 0.656 noted beside them, to get from the ADC input back to the rail
                        ' voltage. For example, 0.625 V at the input shows as about 0.95 V.
                        Dim dAnalogPowerNeg12_0V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 1.524     ' LSB = 0,00030517578125V     AnalogPowerNeg12.0V, ADC input = 0,656
                        Dim dAnalogPowerPos12_0V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 1.524     ' LSB = 0,00030517578125V     AnalogPowerPos12.0V, ADC input = 0,656
                        ' The offsets jump from 8 to 16, so characters 12 to 15 of the reply are
                        ' never read.
                        Dim dDigitalPowerPos5_0V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)   ' LSB = 0,00030517578125V     DigitalPowerPos5.0V
                        Dim dDigitalPowerPos3_3V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)   ' LSB = 0,00030517578125V     DigitalPowerPos3.3V
                        Dim dDigitalPowerPos2_5V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)   ' LSB = 0,00030517578125V     DigitalPowerPos2.5V
                        Dim dDigitalPowerPos1_2V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)   ' LSB = 0,00030517578125V     DigitalPowerPos1.2V

                        ' Each rail is shown with two decimals. Its colour comes from
                        ' mod_Functions_CheckValueSetColor, given the value, that rail's constant
                        ' max and min bounds, and the coral and green colours.
                        lbl_ModuleAnalogPowerPos2_75V.Text = dAnalogPowerPos2_75V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dAnalogPowerPos2_75V, dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleAnalogPowerNeg12_0V.Text = dAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dAnalogPowerNeg12_0V, dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleAnalogPowerPos12_0V.Text = dAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dAnalogPowerPos12_0V, dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos5_0V.Text = dDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dDigitalPowerPos5_0V, dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V.Text = dDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dDigitalPowerPos3_3V, dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V.Text = dDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dDigitalPowerPos2_5V, dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V.Text = dDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dDigitalPowerPos1_2V, dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP051_ADC_With_CompThrs_PotiValues")
                    Dim dvalueComparatorThreshold As Double
                    Dim i As Integer

                    ' The branch runs when either the environment tab or the interlock list has
                    ' live view on. The measured thresholds are stored and sent to the interlock
                    ' list in both cases, but the environment labels are touched only when the
                    ' environment live view is checked.
                    If chk_EnvironmentLiveView.Checked Or InterlocklistControl.pbchk_LiveView_Checked Then
                        If chk_EnvironmentLiveView.Checked Then
                            'write the threshold Setvalue in the Environment Label
                            For i = 0 To 7
                                ' Interlock entries 0 to 7 alternate between positive and
                                ' negative. An even i fills positive set-value label i/2+1 and an
                                ' odd i fills negative label (i-1)/2+1, so i = 6 fills Pos04 and i
                                ' = 7 fills Neg04. Both divisions come out whole, so
                                ' Convert.ToInt32 never has to round.
                                Select Case i
                                    Case 0, 2, 4, 6
                                        CType(tab_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & Convert.ToInt32(i / 2 + 1).ToString("00")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(i).ToString("0.00") & "V"
                                    Case 1, 3, 5, 7
                                        CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & Convert.ToInt32((i - 1) / 2 + 1).ToString("00")), Label).Text = InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(i).ToString("0.00") & "V"
                                End Select
                            Next
                        End If

                        ' Comparator i takes eight characters, counted back from the end of the
                        ' first 32: its negative threshold is at 24-8i and its positive threshold
                        ' at 28-8i. Comparator 1 (i = 0) therefore reads characters 24 to 31, and
                        ' comparator 4 (i = 3) reads characters 0 to 7.
                        For i = 0 To 3
                            ' One count here is 11/32768 V, so "0800" (2048 counts) gives 0.6875
                            ' V.
                            dvalueComparatorThreshold = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((24 - (i * 2) * 4), 4), 16) * 0.000335693359375)           ' LSB = 0.000335693359375V  Comparator Analog Input -
                            ' The value is kept in strctComparatorModule even without environment
                            ' live view, because the interlock list loop below reads it from
                            ' there.
                            strctComparatorModule(i).dNegAdjustedThresholdValue = dvalueComparatorThreshold
                            If chk_EnvironmentLiveView.Checked Then
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("00")), Label).Text = dvalueComparatorThreshold.ToString("0.00") & "V"
                                ' The two colour bounds come from CalcToleranceBandOfAccuracy,
                                ' called once with False and once with True on the set value and
                                ' tbo_ComparatorToleranceBand. The set value is read back from
                                ' label text, so it carries only the two decimals shown. That
                                ' label is refreshed only in the environment live-view path above.
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalueComparatorThreshold, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & (i + 1).ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & (i + 1).ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                            End If
                            dvalueComparatorThreshold = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((28 - (i * 2) * 4), 4), 16) * 0.000335693359375)           ' LSB = 0.000335693359375V  Comparator Analog Input +
                            strctComparatorModule(i).dPosAdjustedThresholdValue = dvalueComparatorThreshold
                            If chk_EnvironmentLiveView.Checked Then
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("00")), Label).Text = dvalueComparatorThreshold.ToString("0.00") & "V"
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalueComparatorThreshold, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & (i + 1).ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & (i + 1).ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                            End If
                        Next

                        'write the measured values into the interlocklist
                        For i = 0 To 15
                            ' The loop runs to 15, but only entries 0 to 7 match a Case. Even
                            ' entries get the positive threshold of comparator i/2 and odd entries
                            ' the negative threshold of comparator (i-1)/2, the same pairing used
                            ' for the set-value labels.
                            Select Case i
                                Case 0, 2, 4, 6
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(Convert.ToInt32(i / 2)).dPosAdjustedThresholdValue)    ' Positive thresholds
                                Case 1, 3, 5, 7
                                    InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(i, strctComparatorModule(Convert.ToInt32((i - 1) / 2)).dNegAdjustedThresholdValue)    ' Negative thresholds
                            End Select
                        Next

                        ' The list is refreshed once, after all eight writes.
                        InterlocklistControl.RefreshInterlockList()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP052_ModuleComparatorValues")
                    Dim dvalueComparatorModuleInput As Double
                    Dim i As Integer

                    If chk_EnvironmentLiveView.Checked Then
                        ' The layout matches FSP051: the filtered input is at 24-8i and the
                        ' unfiltered input at 28-8i, scaled at 11/32768 V per count.
                        For i = 0 To 3
                            dvalueComparatorModuleInput = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((24 - (i * 2) * 4), 4), 16) * 0.000335693359375)                ' LSB = 0.000335693359375V  Comparator Analog Input Filtered
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & (i + 1).ToString("00")), Label).Text = dvalueComparatorModuleInput.ToString("0.00") & "V"
                            ' The bounds are the measured positive and negative threshold labels
                            ' written by the FSP051 branch. The colour therefore judges the input
                            ' against the last thresholds shown there, and it is meaningful only
                            ' after an FSP051 reply has been shown with environment live view on.
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & (i + 1).ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalueComparatorModuleInput, mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("00")), Label).Text), mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("00")), Label).Text), cColorLightCoral, cColorLightGreen)
                            dvalueComparatorModuleInput = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((28 - (i * 2) * 4), 4), 16) * 0.000335693359375)                ' LSB = 0.000335693359375V  Comparator Analog Input Unfiltered
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & (i + 1).ToString("00")), Label).Text = dvalueComparatorModuleInput.ToString("0.00") & "V"
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & (i + 1).ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalueComparatorModuleInput, mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & (i + 1).ToString("00")), Label).Text), mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & (i + 1).ToString("00")), Label).Text), cColorLightCoral, cColorLightGreen)
                        Next

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP053_OnBoardTemperatures")
                    Dim dvalueEnvironmentTemperature As Double
                    Dim dvalueFPGATemperature As Double
                    Dim dvalueAnalogRegulatorTemperature As Double

                    If chk_EnvironmentLiveView.Checked Then
                        ' Each temperature is one byte of two hex digits at offset 2, 4 or 6, read
                        ' as whole degrees from 0 to 255; characters 0 and 1 are skipped. For
                        ' example, "1E" shows as "30°C".
                        dvalueEnvironmentTemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                        dvalueFPGATemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                        dvalueAnalogRegulatorTemperature = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))
                        lbl_EnvironmentTemperature.Text = dvalueEnvironmentTemperature.ToString("00") & "°C"
                        lbl_EnvironmentTemperature.BackColor = mod_Functions_CheckValueSetColor(dvalueEnvironmentTemperature, Convert.ToDouble(lbl_TemperaturesThresholdEnvironmentActualValue.Text), dMinEnvironmentTemperatureValue, cColorLightCoral, cColorLightGreen)
                        lbl_FPGATemperature.Text = dvalueFPGATemperature.ToString("00") & "°C"
                        lbl_FPGATemperature.BackColor = mod_Functions_CheckValueSetColor(dvalueFPGATemperature, Convert.ToDouble(lbl_TemperaturesThresholdFPGAActualValue.Text), dMinFPGATemperature, cColorLightCoral, cColorLightGreen)
                        lbl_AnalogRegulatorTemperature.Text = dvalueAnalogRegulatorTemperature.ToString("00") & "°C"
                        lbl_AnalogRegulatorTemperature.BackColor = mod_Functions_CheckValueSetColor(dvalueAnalogRegulatorTemperature, Convert.ToDouble(lbl_TemperaturesThresholdAnalogRegulatorActualValue.Text), dMinAnalogRegulatorTemperature, cColorLightCoral, cColorLightGreen)
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP054_ModuleTemperaturesComparationThresholds")
                    Dim dvalue1 As Double
                    Dim dvalue2 As Double
                    Dim dvalue3 As Double

                    If chk_EnvironmentLiveView.Checked Then
                        ' The three thresholds are single bytes at offsets 0, 2 and 4, unlike the
                        ' temperatures at 2, 4 and 6. They are written with the "00" format that
                        ' the FSP053 branch parses back as bounds.
                        dvalue1 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 2), 16))
                        dvalue2 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                        dvalue3 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                        lbl_TemperaturesThresholdEnvironmentActualValue.Text = dvalue1.ToString("00")
                        lbl_TemperaturesThresholdFPGAActualValue.Text = dvalue2.ToString("00")
                        lbl_TemperaturesThresholdAnalogRegulatorActualValue.Text = dvalue3.ToString("00")
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP060_ADC_WithOut_CompValues")
                    'Module input const. x5 -x10, 0..4 are software
                    Dim i As Integer
                    Dim dvalue As Double

                    If chk_EnvironmentLiveView.Checked Then
                        ' Indices 5 to 10 stand for comparator inputs X1 to X6 (i-4), whose state
                        ' lives in strctComparatorModule(i-1), slots 4 to 9.
                        For i = 5 To 10
                            ' The name colour compares the user's enable checkbox with the enable
                            ' state that the FSP070 branch read back. Both on is green, both off
                            ' is coral, and a mismatch either way is yellow.
                            If CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & (i - 4)), CheckBox).Checked Then
                                If strctComparatorModule(i - 1).bComparatorEnabled Then
                                    CType(tab_EnvironmentData.Controls("lbl_InterlockNameComp" & i.ToString("00")), Label).BackColor = cColorLightGreen
                                Else
                                    CType(tab_EnvironmentData.Controls("lbl_InterlockNameComp" & i.ToString("00")), Label).BackColor = cColorLightYellow
                                End If
                            Else
                                If strctComparatorModule(i - 1).bComparatorEnabled Then
                                    CType(tab_EnvironmentData.Controls("lbl_InterlockNameComp" & i.ToString("00")), Label).BackColor = cColorLightYellow
                                Else
                                    CType(tab_EnvironmentData.Controls("lbl_InterlockNameComp" & i.ToString("00")), Label).BackColor = cColorLightCoral
                                End If
                            End If
                        Next

                        For i = 5 To 10
                            If strctComparatorModule(i - 1).bComparatorEnabled Then

                                ' Each input takes eight characters, counted back from offset 40:
                                ' filtered at 40-8(i-5) and unfiltered four characters later. X1
                                ' therefore reads characters 40 to 47 and X6 reads 0 to 7, so the
                                ' reply needs at least 48 characters.
                                dvalue = Convert.ToDouble(Convert.ToInt16((e.sData.Substring((40 - (i - 5) * 8), 4)), 16) * 0.000335693359375)  ' LSB = 0.000335693359375V  Comparator Analog Input Filtered
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & i.ToString("00")), Label).Font = fntComparatorInputValue
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & i.ToString("00")), Label).Text = dvalue.ToString("0.00") & "V"
                                ' The bounds are the OFF and ON thresholds measured by the last
                                ' FSP070 reply, passed in that order.
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & i.ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalue, mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & i.ToString("00")), Label).Text), mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & i.ToString("00")), Label).Text), cColorLightCoral, cColorLightGreen)
                                dvalue = Convert.ToDouble(Convert.ToInt16((e.sData.Substring((44 - (i - 5) * 8), 4)), 16) * 0.000335693359375)     ' LSB = 0.000335693359375V  Comparator Analog Input Unfiltered
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & i.ToString("00")), Label).Font = fntComparatorInputValue
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & i.ToString("00")), Label).Text = dvalue.ToString("0.00") & "V"
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & i.ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalue, mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & i.ToString("00")), Label).Text), mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & i.ToString("00")), Label).Text), cColorLightCoral, cColorLightGreen)

                            Else
                                ' When the module reports the comparator disabled, no value is
                                ' decoded. Both labels switch to the disabled font, a gray
                                ' background and the text "HW disabled".
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & i.ToString("00")), Label).Font = fntComparatorInputValueHWDisabled
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & i.ToString("00")), Label).Font = fntComparatorInputValueHWDisabled
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & i.ToString("00")), Label).Text = "HW disabled"
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & i.ToString("00")), Label).Text = "HW disabled"
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & i.ToString("00")), Label).BackColor = cColorBackGray
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & i.ToString("00")), Label).BackColor = cColorBackGray
                            End If
                        Next
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP061_DACxSourceSelectionMultiplexer")
                    'LIVE VIEW NOT POSSIBLE

                Case mod_Convert_FSPStringIntoInteger("FSP062_DACGain_Offset")
                    'LIVE VIEW NOT POSSIBLE

                Case mod_Convert_FSPStringIntoInteger("FSP063_ADT7410ExternalTemperatures")
                    If chk_EnvironmentLiveView.Checked Then
                        ' Each external sensor takes four characters, but only the second byte is
                        ' shown, at offsets 2, 6, 10 and 14. Readings are therefore whole degrees
                        ' from 0 to 255, even though they are printed with one decimal.
                        lbl_ADT7410_ExtTempSensor_A.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16)).ToString("0.0") & "°C"
                        lbl_ADT7410_ExtTempSensor_B.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16)).ToString("0.0") & "°C"
                        lbl_ADT7410_ExtTempSensor_C.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(10, 2), 16)).ToString("0.0") & "°C"
                        lbl_ADT7410_ExtTempSensor_D.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(14, 2), 16)).ToString("0.0") & "°C"
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP070_X1_to_X6_CompThr")

                    If chk_EnvironmentLiveView.Checked Then
                        Dim i As Integer
                        Dim dvalue As Double
                        Dim value8UnchangedAndActualComparatorModuleEnableState As UInt64

                        ' The set-value labels for X1 to X6 are filled first, from the
                        ' comparator-settings text boxes, because the second loop reads them back
                        ' to build tolerance bands. A comparator disabled by its checkbox gets
                        ' "PCA disabled" instead.
                        For i = 5 To 10
                            If CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & (i - 4).ToString("0")), CheckBox).Checked Then
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & i.ToString("00")), Label).Font = fntComparatorThresholdSetValue
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & i.ToString("00")), Label).Font = fntComparatorThresholdSetValue
                                ' The text box content is copied exactly as typed, with "V"
                                ' appended and no parsing.
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & i.ToString("00")), Label).Text = CType(tab_ComparatorSettings.Controls("tbo_ComparatorPosThresholdSetValueX" & (i - 4).ToString("0")), TextBox).Text & "V"
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & i.ToString("00")), Label).Text = CType(tab_ComparatorSettings.Controls("tbo_ComparatorNegThresholdSetValueX" & (i - 4).ToString("0")), TextBox).Text & "V"
                            Else
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & i.ToString("00")), Label).Font = fntComparatorThresholdSetValuePCADisabled
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & i.ToString("00")), Label).Font = fntComparatorThresholdSetValuePCADisabled
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & i.ToString("00")), Label).Text = "PCA disabled"
                                CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & i.ToString("00")), Label).Text = "PCA disabled"
                            End If
                        Next

                        For i = 5 To 10
                            ' Each comparator takes ten characters, counted back from offset 51:
                            ' one enable digit, then the four-digit OFF and ON thresholds. X1 (i =
                            ' 5) uses characters 51 to 59, and X6 uses 1 to 9. Convert.ToUInt64
                            ' without a base parses the digit as decimal, so a hex letter there
                            ' throws a FormatException.
                            value8UnchangedAndActualComparatorModuleEnableState = Convert.ToUInt64(e.sData.Substring((51 - (i - 5) * 10), 1))   ' 8 bit
                            ' The comparator counts as enabled only when nibble 0 of that value
                            ' equals 1. Any other value clears bComparatorEnabled, which the
                            ' FSP060 branch then uses to choose between decoding the inputs and
                            ' showing "HW disabled".
                            If mod_Functions_ExtractNibbleAndGetItsValueAsInteger(Convert.ToUInt64(value8UnchangedAndActualComparatorModuleEnableState), 0) = 1 Then
                                strctComparatorModule(i - 1).bComparatorEnabled = True
                            Else
                                strctComparatorModule(i - 1).bComparatorEnabled = False
                            End If
                            dvalue = Convert.ToDouble(Convert.ToInt16((e.sData.Substring((52 - (i - 5) * 10), 4)), 16) * 0.000335693359375)    ' LSB = 0.000335693359375V
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & i.ToString("00")), Label).Text = dvalue.ToString("0.00") & "V"
                            ' For a comparator disabled by its checkbox, the set-value label holds
                            ' "PCA disabled". The tolerance band is then built from whatever
                            ' mod_Convert_StringToDouble returns for that text.
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & i.ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & i.ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & i.ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                            dvalue = Convert.ToDouble(Convert.ToInt16((e.sData.Substring((56 - (i - 5) * 10), 4)), 16) * 0.000335693359375)    ' LSB = 0.000335693359375V
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & i.ToString("00")), Label).Text = dvalue.ToString("0.00") & "V"
                            CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & i.ToString("00")), Label).BackColor = mod_Functions_CheckValueSetColor(dvalue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & i.ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & i.ToString("00")), Label).Text), mod_Convert_StringToDouble(tbo_ComparatorToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                        Next

                    End If

            End Select

        End If

    End Sub                 ' EvaluateResponseOfReadFSPxx_Event

#End Region

End Class
End Namespace
