' Copies live readings held by this configuration form into the shared data-logger channel table
' so they can be logged. DataLogger_Fill walks slots 1 to 20 of FriendGlobal_strctDataLogger and
' picks each slot that is both marked in use and claimed by this form. It then matches that slot's
' channel name against a fixed set of labels. A matching label decides which form field, module
' array element or child control property supplies the value, and it also sets the unit text and
' number format stored beside it. The table is shared state: the in-use flag, owner name and
' channel name must already be set before this runs, and each call only takes a snapshot, so it
' has to be called again whenever fresher values are wanted.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration
#Region "DataLogger_Fill"
    ''' <summary>
    ''' Refreshes the value, unit and format of every matching slot in place and returns nothing. A
    ''' slot keeps whatever value, unit and format it already had if it is not in use, belongs to
    ''' another form, or carries a channel name with no matching label below. Earlier contents of
    ''' such slots are therefore never cleared here.
    ''' </summary>
    Private Sub DataLogger_Fill()

        ' Slots run from 1 to 20 inclusive, so an element at index 0 or above 20 is never read or
        ' written; a larger table would need this bound raised as well.
        For i As Integer = 1 To 20
            ' Both tests must hold. The ownership test checks whether this form's Name contains
            ' the stored owner text, not whether the two are equal. An owner string that is
            ' contained in several form names lets each of those forms fill the same slot, and the
            ' value from whichever runs last stays. VB And does not short-circuit, so the Contains
            ' call runs even for slots that are not in use.
            If (FriendGlobal_strctDataLogger(i).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm)) Then
                ' The stored channel name is compared with the Case label texts. Editing a label
                ' here breaks the match with names already held in sDLCurrentChannelName, so the
                ' exact label texts, abbreviations included, must stay as they are unless the
                ' stored names change with them.
                Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName
                    ' Supply rails: each label reads a module field holding that rail's voltage
                    ' and logs it in volts with format "0.00". As a .NET custom numeric format
                    ' this keeps two decimals, so a reading of 1.2046 would show as 1.20 and 4.996
                    ' as 5.00.
                    Case "+1,2V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    ' The +12, -12 and reference labels read analog supply fields, while the four
                    ' labels above read digital supply fields. The sign is part of the label text,
                    ' so "+12,0V supply" and "-12,0V supply" are separate channels that each need
                    ' their own slot.
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    ' Comparator channels: the number in the label is one-based while
                    ' strctComparatorModule is zero-based, so CH1 reads element 0 and CH5 reads
                    ' element 4. Positive thresholds come from dPosAdjustedThresholdValue and use
                    ' "0.000", three decimals, so 0.12345 would show as 0.123.
                    Case "Comp. CH1 tresh. value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 tresh. value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 tresh. value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    ' Negative threshold labels read dNegAdjustedThresholdValue from the same
                    ' element as their positive counterparts. They use the same CHn to index n - 1
                    ' mapping and the same three-decimal volt format.
                    Case "Comp. CH1 tresh. value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    ' Measured labels take dDirectMeasuredValue from element n - 1 for CHn and are
                    ' logged in volts with three decimals.
                    Case "Comp. CH1 meas. value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 meas. value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 meas. value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 meas. value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 meas. value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    ' Filtered labels read dFilteredMeasuredValue from the same element. A
                    ' channel's direct and filtered readings are separate labels, so logging both
                    ' takes two slots.
                    Case "Comp. CH1 filtered value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 filtered value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 filtered value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 filtered value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 filtered value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    ' Temperatures are logged in °C with format "00": no decimals and at least two
                    ' digits. So 7.4 would show as 07 and 23.6 as 24, while values of 100 or more
                    ' keep all their digits.
                    Case "Temperature environment"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    ' External sensors map label number n to dExtTempSensor(n - 1), so sensor 1
                    ' reads element 0 and sensor 4 reads element 3.
                    Case "Tempera. ext. sensor 1"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dExtTempSensor(0)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Tempera. ext. sensor 2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dExtTempSensor(1)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Tempera. ext. sensor 3"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dExtTempSensor(2)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Tempera. ext. sensor 4"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dExtTempSensor(3)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"


                    ' Controller labels read properties of child controls on this form rather than
                    ' form fields, so the logged value is whatever each property returns at the
                    ' moment of the call. Controller 1 uses muxc_SetValueC1, muxc_ActualValueC1,
                    ' dmc_DifferenceMultiplierControl1 and picc_PIController1. Format "0.0000"
                    ' keeps four decimals, so 0.123456 would show as 0.1235.
                    Case "Controller1 SetValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_SetValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    ' AdderSumOut has no controller number in its label and reads the single
                    ' mmc_Adder1 control.
                    Case "AdderSumOut"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    ' Controller 2 mirrors the Controller 1 block one for one, using the C2
                    ' multiplexers, dmc_DifferenceMultiplierControl2 and picc_PIController2. A
                    ' label added to one block is not offered for the other controller unless it
                    ' is added there too.
                    Case "Controller2 SetValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_SetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_ActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    ' Water flow labels map Waterflow n to dWaterFlowMeasurement_ActValue(n - 1)
                    ' and log in l/min with "0.0", one decimal, so 3.46 would show as 3.5.
                    Case "Waterflow 1"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"

                    Case "Waterflow 2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"

                End Select
            End If
        Next


    End Sub
#End Region 'DataLogger
End Class
End Namespace
