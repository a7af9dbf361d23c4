' Refreshes the shared datalogger channel table with current readings available to this form.
' Logger entries 1 to 20 are scanned, and an entry is handled when it is flagged in use and its
' form keyword occurs in this form's Name. For such an entry, the stored channel name selects one
' source value, which is written into the entry together with a unit text and a numeric format
' string. Sources include supply voltages, comparator module thresholds and measurements,
' temperatures, controller blocks referenced by this form and waterflow values. Other code sets
' the in-use flag, form keyword and channel name, and reads the value, unit and format afterwards.
' This method never clears an entry, so fields it does not write keep what they held.
Imports Power_Config_Advanced.mod_Configuration


Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks logger indices 1 through 20, so index 0 is never visited here. An entry is handled
    ''' when its in-use flag is True and this form's Name contains the entry's form keyword as a
    ''' case-sensitive substring, so a keyword of frm_A would also match a form named frm_AB. VB's
    ''' And evaluates both operands, so the Contains test runs for every index, unused ones
    ''' included. Each of the 20 keyword fields must therefore hold a string, because
    ''' String.Contains throws ArgumentNullException for Nothing. Nothing is returned; results land
    ''' in the shared entries.
    ''' </summary>
    Private Sub DataLogger_Fill()
        ' Fill Datalogger Channel based on form 
        ' check if channel in use & form keyword in connection with actual form where datalogger gets displayed

        For iDLCounter As Integer = 1 To 20
            ' Dataloggers "channel in use" and "DL form" get checked
            If FriendGlobal_strctDataLogger(iDLCounter).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iDLCounter).sDLChannelInUseByThisForm) Then

                ' Form specific channel configuration
                Select Case FriendGlobal_strctDataLogger(iDLCounter).sDLCurrentChannelName
                    ' Configure Channels here
                    Case "+1,2V supply"
                        ' Supply channels store the reading unchanged, with unit V and format
                        ' 0.00. As a .NET custom numeric format, 0.00 keeps two decimals, so
                        ' 1.2049 shows as 1.20 and 5 shows as 5.00. The Case text must match the
                        ' stored channel name, including the comma used as decimal mark and the
                        ' spacing. Otherwise the entry falls through the Select and keeps its
                        ' previous value, unit and format.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.00"
                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.00"
                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.00"
                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.00"
                    Case "+12,0V supply"
                        ' From the +12,0V case on, readings come from the analog-power fields
                        ' instead of the digital-power ones. Both polarities of the 12 V rail have
                        ' their own case, and each value is stored unchanged.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.00"
                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.00"
                    Case "+2,75 supply (Vref)"
                        ' This label reads +2,75 supply (Vref), with no V after the number, unlike
                        ' the other supply labels. A stored channel name built to the +x,xV
                        ' pattern would therefore not reach this case.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.00"
                    Case "Comp. CH1 tresh. value pos."
                        ' Comparator cases map channel number n to array index n - 1, so CH3 reads
                        ' strctComparatorModule(2). The positive-threshold, measured and filtered
                        ' groups each read indices 0 to 4. Format 0.000 keeps three decimals, so
                        ' 0.12345 shows as 0.123.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value pos."
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 tresh. value pos."
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH1 tresh. value neg."
                        ' Negative thresholds have cases for CH1 to CH4 only, which are indices 0
                        ' to 3. A channel name for a CH5 negative threshold matches no label, so
                        ' its entry is left as it was.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH1 meas. value"
                        ' Measured-value cases read dDirectMeasuredValue. The filtered cases
                        ' further down read dFilteredMeasuredValue from the same comparator entry,
                        ' so two logger channels can show both fields for one comparator.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 meas. value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 meas. value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 meas. value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 meas. value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH1 filtered value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 filtered value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 filtered value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 filtered value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 filtered value"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.000"
                    Case "Temperature environment"
                        ' Temperature cases use unit °C and format 00, which shows at least two
                        ' integer digits and no decimals, rounded: 7.6 gives 08 and 23.4 gives 23.
                        ' The degree sign is a non-ASCII character, so the source file's encoding
                        ' must preserve it for the unit text to stay intact.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "00"
                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "00"
                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 1"
                        ' External sensors 1 to 4 map to dExtTempSensor indices 0 to 3, following
                        ' the same minus-one rule as the comparators. The labels use the spelling
                        ' Tempera. ext. sensor n, and the stored channel name must use that same
                        ' spelling.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dExtTempSensor(0)
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 2"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dExtTempSensor(1)
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 3"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dExtTempSensor(2)
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 4"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dExtTempSensor(3)
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "00"
                    Case "Controller1 SetValue"
                        ' Controller cases read members of objects referenced by this form rather
                        ' than module-level fields. SetValue, ActualValue and SetValueDeviation
                        ' each take pdValueToBeShownInLiveView from their own object.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = muxc_SetValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        ' Format 0.0000 keeps four decimals, so 0.123456 shows as 0.1235 after
                        ' rounding. All controller and adder channels use this format with unit V.
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 P_Output"
                        ' The PI controller object exposes three separate outputs,
                        ' pdPI_Out_P_Value, pdPI_Out_I_Value and pdPI_Out_PI_Value, and each has
                        ' its own logger channel name.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "AdderSumOut"
                        ' AdderSumOut has no controller prefix in its label and reads mmc_Adder1,
                        ' which is a single object rather than one per controller.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 SetValue"
                        ' The Controller2 cases repeat the Controller1 set, using muxc_SetValueC2,
                        ' muxc_ActualValueC2, dmc_DifferenceMultiplierControl2 and
                        ' picc_PIController2. When a controller channel is changed, its Case label
                        ' and its object reference must be changed together, or one controller's
                        ' value is logged under the other's name.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = muxc_SetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = muxc_ActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0000"
                    Case "Waterflow 1"
                        ' Waterflow n reads dWaterFlowMeasurement_ActValue(n - 1) with unit l/min.
                        ' Format 0.0 keeps one decimal, so 3.27 shows as 3.3.
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0"
                    Case "Waterflow 2"
                        FriendGlobal_strctDataLogger(iDLCounter).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelUnit = "l/min"
                        ' This is the last case, and the Select has no Case Else. A channel name
                        ' matching none of the labels leaves the entry's value, unit and format as
                        ' they were. A new channel therefore needs its own Case here, with a label
                        ' equal to the name stored in the entry and with value, unit and format
                        ' all set.
                        FriendGlobal_strctDataLogger(iDLCounter).sDLChannelValueFormat = "0.0"

                End Select

            End If

        Next

    End Sub


End Class
End Namespace
