Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form

#Region "DataLogger"

    ''' <summary>
    ''' Copies the latest readings this form already holds into every data-logger row that is in use
    ''' and owned by this form, and sets each row's unit and display format. No device is queried
    ''' here, so values are only as fresh as the fields they come from. Only rows 1 to 20 are
    ''' visited, so a row at index 0 is never filled.
    ''' </summary>
    Private Sub DataLogger_Fill()

        'Daten anfordern und füllen.
        For iNumberOfChannelRows = 1 To 20
            ' VB's And does not short-circuit, so the owner test also runs for rows not in use.
            ' The owner string must therefore be set in every row, because String.Contains throws
            ' on Nothing. The test is a substring match on this form's Name, so it also selects a
            ' row whose owner entry is any part of that name, such as a shorter form name it
            ' starts with.
            If FriendGlobal_strctDataLogger(iNumberOfChannelRows).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelInUseByThisForm) = True Then

                ' Names must match these literals exactly, including the comma decimal separators
                ' and spellings such as "tresh.", so any channel list built elsewhere has to use
                ' the same strings. A name with no Case here leaves the row's value, unit and
                ' format as they were, since there is no Case Else. Two rows with the same name
                ' both receive the same reading.
                Select Case FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLCurrentChannelName
                    'All of our supply values
                    Case "+1,2V supply"
                        ' Every branch writes value, unit and format together, so a row always
                        ' carries the unit and format of the last name it matched. "0.00" shows
                        ' two decimals, e.g. 1.196 is logged as 1.20.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        ' The unit is kept as its own string beside the number rather than folded
                        ' into the format, so either can change without touching the other; every
                        ' supply row sets the same "V".
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        ' If this string is applied as a .NET custom numeric format, the leading 0
                        ' forces a digit before the point, so 0.4 is shown as 0.40, not .40.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.00"
                    ' The comma in "+2,5V" is literal text in the channel name, not a decimal
                    ' separator, so the match does not depend on the current culture. Under the
                    ' default Option Compare Binary the match is also case-sensitive, so "+2,5v
                    ' supply" would fall through.
                    Case "+2,5V supply"
                        ' dModuleDigitalPowerPos2_5V is copied as it currently stands; if nothing
                        ' has updated it since the previous call, the row logs the same number
                        ' again.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.00"
                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.00"
                    ' The name keeps the ",0" after the 5, so a channel list that writes "+5V
                    ' supply" matches no Case and leaves the row unchanged.
                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.00"
                    ' Only the seven supply names in this group can be logged as rails: 1.2, 2.5,
                    ' 3.3 and 5.0 V digital, and +12, -12 and 2.75 V analog.
                    Case "+12,0V supply"
                        ' The ±12 V rails and the 2.75 V reference read the analog-side fields,
                        ' while the rails above read the digital-side ones.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.00"
                    ' The negative rail is a separate field from the positive one, not the
                    ' positive value with its sign flipped.
                    Case "-12,0V supply"
                        ' The value keeps its sign, and "0.00" prints the minus, so -11.987 is
                        ' logged as -11.99.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.00"
                    ' Unlike the other supply names, this one has no "V" after the number and adds
                    ' "(Vref)", so a list that writes "+2,75V supply" matches nothing here.
                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.00"

                        'All our comparator thresholds
                    Case "Comp. CH1 tresh. value pos."
                        ' Comparator labels CH1 to CH5 map to the zero-based indices 0 to 4 of
                        ' strctComparatorModule. Thresholds use three decimals, e.g. 0.5 shows as
                        ' 0.500.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        ' Threshold rows also use "V", so only their three-decimal format sets
                        ' them apart from the supply rows.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        ' The extra decimal matters near the third place: 0.5126 is shown as 0.513
                        ' here, where a supply row would show 0.51.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value pos."
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    ' Index 4 means strctComparatorModule must have at least five entries. With
                    ' fewer, filling a row of this name throws, which ends the whole pass and
                    ' leaves the later rows unfilled.
                    Case "Comp. CH5 tresh. value pos."
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"

                    ' Negative thresholds are listed for CH1 to CH4 only, so a row named "Comp.
                    ' CH5 tresh. value neg." matches nothing and keeps its old contents.
                    Case "Comp. CH1 tresh. value neg."
                        ' The negative thresholds read dNegAdjustedThresholdValue from the same
                        ' element as the positive ones, so CH1 pos and CH1 neg both come from
                        ' strctComparatorModule(0).
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        ' "0.000" keeps the sign of a negative threshold, e.g. -0.2504 is logged
                        ' as -0.250.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    ' CH4 is the highest channel with a negative-threshold Case, reading element
                    ' 3.
                    Case "Comp. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"



                    ' Raw rows read dDirectMeasuredValue and the filtered rows below read
                    ' dFilteredMeasuredValue. Both use the same 0.000 format, so the raw and
                    ' filtered rows of one channel line up digit for digit.
                    Case "Comp. CH1 raw value"
                        ' Raw and filtered rows are provided for all five channels, CH1 to CH5,
                        ' unlike the negative thresholds.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 raw value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 raw value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 raw value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    ' Like the CH5 positive threshold, this reads element 4, so the same
                    ' five-entry requirement on strctComparatorModule applies.
                    Case "Comp. CH5 raw value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"

                    ' A raw row and a filtered row for the same channel read two fields of one
                    ' element. When both are filled in one call they show what the form held at
                    ' the same moment.
                    Case "Comp. CH1 filtered value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 filtered value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 filtered value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 filtered value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 filtered value"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.000"

                    ' "00" rounds to a whole number padded to at least two digits: 7.6 °C shows as
                    ' 08, 23.4 as 23, and -3 as -03.
                    Case "Temperature environment"
                        ' The three temperatures come from three separate form fields. Each is
                        ' copied unchanged, and only the display format rounds it.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "°C"
                        ' "00" sets a minimum width, not a maximum, so values of 100 or more print
                        ' all their digits, e.g. 104.6 shows as 105.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "00"
                    ' The FPGA reading is independent of the environment and regulator fields, so
                    ' any one of them can be logged without the others.
                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "00"
                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "00"

                        'Channel 3 controller values
                    Case "Controller3 SetValue"
                        ' Controller rows take pdValueToBeShownInLiveView from the form's
                        ' controls, so the logged values are the ones held for the live view at
                        ' the moment of this call. Four decimals are used, e.g. 0.01234 shows as
                        ' 0.0123.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_SetValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller3 ActualValue"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_ActualValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller3 SetValueDeviation"
                        ' The deviation is read from dmc_DifferenceMultiplierControl3, a separate
                        ' control. It is not computed here as the difference between the set and
                        ' actual rows.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller3 P_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller3 I_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller3 PI_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"

                        'Channel 1 controller values
                    Case "Controller1 SetValue"
                        ' The order of the Cases, with controller 3 before 1 and 2, has no effect.
                        ' Each name matches only one Case, so entries can be reordered or
                        ' regrouped freely.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_SetValueC1.pdValueToBeShownInLiveView
                        ' Controller 1 uses the same six row names as controller 3 with the digit
                        ' changed. It reads the same properties on the controls ending in C1 or 1.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    ' Only picc_PIController1 supplies the controller 1 outputs; no controller 3
                    ' or 2 field is read under a "Controller1" name.
                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"

                        'Channel 1 Adder values
                    Case "Adder1Summand1"
                        ' Adder summands come from the muxc_ controls and the sum from an mmc_
                        ' control. All use volts with four decimals, like the controller rows.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_Adder1Summand1.pdValueToBeShownInLiveView
                        ' Both summands come from the muxc_Adder1Summand controls' live-view
                        ' values, the same property the controller set and actual rows use.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Adder1Summand2"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_Adder1Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Adder1SumOut"
                        ' The sum is taken from mmc_Adder1 directly. It is not recomputed here
                        ' from the two summand rows, so the three rows are copied independently.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"

                        'Channel 2 controller values
                    Case "Controller2 SetValue"
                        ' Controller 2 repeats the controller 1 pattern with the C2 and 2
                        ' controls. A row name must carry the right digit, because each name reads
                        ' only its own controller's controls.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_SetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_ActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"

                        'Channel 2 Adder values
                    Case "Adder2Summand1"
                        ' Adder 2 mirrors adder 1, with muxc_Adder2Summand1, muxc_Adder2Summand2
                        ' and mmc_Adder2 in place of the adder 1 controls.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_Adder2Summand1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Adder2Summand2"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = muxc_Adder2Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"
                    Case "Adder2SumOut"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = mmc_Adder2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0000"

                    ' "Waterflow n" maps to dWaterFlowMeasurement_ActValue(n - 1). One decimal is
                    ' shown, e.g. 12.34 l/min is logged as 12.3.
                    Case "Waterflow 1"
                        ' dWaterFlowMeasurement_ActValue needs at least two entries. Only
                        ' "Waterflow 1" and "Waterflow 2" are handled, so a row named "Waterflow
                        ' 3" matches nothing.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        ' "l/min" is the only unit in this method that is neither "V" nor "°C".
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0"
                    Case "Waterflow 2"
                        ' Element 1 is read only for the name "Waterflow 2", so each flow row
                        ' reports exactly one sensor.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelUnit = "l/min"
                        ' Each Case writes only the row at iNumberOfChannelRows, so filling one
                        ' row never changes another, and the loop carries on to row 20 unless an
                        ' exception ends it.
                        FriendGlobal_strctDataLogger(iNumberOfChannelRows).sDLChannelValueFormat = "0.0"
                End Select

            End If
        Next iNumberOfChannelRows


    End Sub

#End Region


End Class
End Namespace
