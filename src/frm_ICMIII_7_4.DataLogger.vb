' Copies this form's live readings into the shared data-logger slot table so that the logger
' records current values. DataLogger_Fill is the only routine here. It walks the global
' FriendGlobal_strctDataLogger array, picks the slots that are in use and claimed by this form,
' and matches each slot's channel name against a fixed set of labels. On a match it writes three
' things into the slot: a value read from this form's fields or child controls, a unit string and
' a numeric format string. Nothing is returned. The shared array is the only output, so whoever
' reads the slots sees only what the latest call wrote.
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    ''' <summary>
    ''' read and parse all Datalogger-Channels to be logged that are currently active.
    ''' </summary>
    ''' <remarks>
    ''' Fill the DataLoggerChannels
    ''' with the "values", "units" and the "value format" in each loop
    ''' thus if the channel-value changes somewhere in one of the modules,
    ''' they actually get updated here and logging to DL channels etc work correctly.
    ''' must synchronise the DataLoggerChannelName in data-structure and
    ''' channelselect-routine with the channelnames here exactly
    ''' </remarks>
    Private Sub DataLogger_Fill()
        ' Only indices 1 through 20 are visited, so any slot outside that range is never written
        ' by this method even if it is marked in use. Each pass overwrites the slot's value, unit
        ' and format, so the values are a snapshot taken at call time rather than a running
        ' record.
        For i As Integer = 1 To 20
            ' A slot is filled only when both tests hold: the in-use flag is set, and this form's
            ' Name contains the slot's owner string. The second test is a substring check, not an
            ' equality check. An owner string that is a shorter part of this form's Name therefore
            ' still matches, and the slot is treated as belonging to this form.
            If FriendGlobal_strctDataLogger(i).bDLChannelInUse _
            And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) _
            Then
                ' The chosen case depends entirely on the stored channel name string. A name that
                ' matches no label falls through without an error, and that slot keeps whatever
                ' value, unit and format it held before. Adding a new channel here means adding a
                ' case whose label is written exactly as the selection side stores it.
                Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName

                    ' The digital supply rails map one-to-one onto module fields, all in volts
                    ' with two decimals. For example, a reading of 1.2049 held in
                    ' dModuleDigitalPowerPos1_2V is stored unchanged as the value. The format
                    ' "0.00" would show it as 1.20 when read as a .NET custom numeric format.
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
                    ' The +12 V and -12 V channels read the analog-side supply fields rather than
                    ' the digital ones. The negative rail's field is copied as-is, so any sign it
                    ' carries passes straight into the logged value.
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    ' This reference channel's label has no "V" after the number, unlike the other
                    ' supply labels. The selection side must store exactly this text for the case
                    ' to match.
                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    ' The comparator channel number in the label is one higher than the array
                    ' index: CH1 reads strctComparatorModule(0) and CH5 reads index 4. Thresholds
                    ' and measurements use three decimals, so under the "0.000" format 0.12345
                    ' would show as 0.123.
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

                    ' The negative thresholds have cases for CH1 to CH4 only, reading indices 0 to
                    ' 3. A slot named "Comp. CH5 tresh. value neg." would match no case and would
                    ' keep its earlier contents.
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

                    ' The measured-value cases read dDirectMeasuredValue, which is a different
                    ' field from the filtered-value cases further down. A channel named "meas.
                    ' value" and one named "filtered value" on the same comparator are therefore
                    ' two separate log columns.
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

                    ' The filtered readings cover CH1 to CH5 and read dFilteredMeasuredValue at
                    ' indices 0 to 4. They use the same unit and three-decimal format as the
                    ' direct measurements, so the two can be compared column for column.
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

                    ' The three on-board temperatures each come from their own field and are
                    ' tagged in degrees Celsius.
                    Case "Temperature environment"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        ' Under .NET rules the format "00" keeps no decimals and pads to at least
                        ' two integer digits. So 23.6 would show as 24, 5.2 as 05 and -3.4 as -03.
                        ' The stored value itself is not rounded; only its text form is.
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"
                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"
                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    ' The external sensor labels use the shortened word "Tempera." and map sensor
                    ' 1 to dExtTempSensor(0) through sensor 4 to dExtTempSensor(3). They use the
                    ' same degree unit and two-digit format as the on-board temperatures.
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

                    ' The controller channels read values exposed by the child controls on this
                    ' form, not values from module structures. They use four decimals, so 0.123456
                    ' would show as 0.1235 under "0.0000".
                    Case "Controller1 SetValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_SetValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"
                    ' The set-value deviation for controller 1 is taken from the
                    ' difference-multiplier control's live-view property. It is not computed here
                    ' from the set and actual values above, so it reflects whatever that control
                    ' currently holds.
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
                    ' The adder output label carries no controller number and reads the single
                    ' adder control mmc_Adder1. The cases for controller 2 follow it.
                    Case "AdderSumOut"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"
                    ' Controller 2 mirrors controller 1 case for case, with its own multiplexer,
                    ' difference-multiplier and PI controller controls. A label that differs only
                    ' in its digit therefore selects a wholly separate set of controls.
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

                    ' The water flow channels map "Waterflow 1" to index 0 and "Waterflow 2" to
                    ' index 1 of dWaterFlowMeasurement_ActValue. Their unit is litres per minute.
                    Case "Waterflow 1"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        ' One decimal is kept, so a flow of 3.46 would show as 3.5 under "0.0".
                        ' This is the last matching label; any other name leaves the slot as it
                        ' was.
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"
                    Case "Waterflow 2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"
                End Select
            End If

        Next

    End Sub

End Class
End Namespace
