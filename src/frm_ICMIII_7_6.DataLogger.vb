Imports Power_Config_Advanced.mod_Variables
Imports System.Linq
Imports ZedGraph
Imports NationalInstruments.NI4882
Imports System.Runtime.CompilerServices


Namespace Power_Config_Advanced


Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form


    'Datenlogger-Wert festlegen
    Private Sub DataLogger_Fill()
        ' Refreshes value, unit and display format of every data-logger slot owned by this form.
        ' Slots owned by other forms, and unused slots, are not changed. Only indices 1 to 20 are
        ' visited, so the global array needs an upper bound of at least 20, and a slot at index 0
        ' is never refreshed here.
        For u16DLUnitCount As Integer = 1 To 20
            ' Ownership is a substring test on the form name, so any owner text contained in
            ' Me.Name claims the slot: "ICMIII_7" matches here as well as "frm_ICMIII_7_6". And
            ' does not short-circuit, so Contains runs even for slots that are not in use, and
            ' their owner text must be set as well.
            If FriendGlobal_strctDataLogger(u16DLUnitCount).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelInUseByThisForm) Then
                ' Channel names are matched exactly and case-sensitively, including the comma as
                ' decimal separator and the spelling "tresh.". A name with no Case here leaves the
                ' slot's previous value, unit and format untouched. Every branch rewrites unit and
                ' format on each pass, so a slot switched to another channel gets the right unit
                ' and format on the next refresh.
                Select Case FriendGlobal_strctDataLogger(u16DLUnitCount).sDLCurrentChannelName

                    ' Supply rails show two decimals, e.g. 1.2467 V is shown as "1.25". Only the
                    ' display is rounded; the stored channel value keeps full precision.
                    Case "+1,2V supply"
                        ' The rail reading is copied into the slot as a Double. The slot keeps
                        ' this figure until the next DataLogger_Fill pass, even if
                        ' dModuleDigitalPowerPos1_2V changes in between.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.00"

                    ' The 2.5 V, 3.3 V and 5.0 V rails follow the 1.2 V pattern, each reading its
                    ' own digital-supply field with two decimals.
                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.00"

                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.00"

                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.00"

                    ' The two 12 V rails and the reference below read analog-supply fields. The
                    ' four rails above read digital-supply fields.
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        ' The negative rail keeps its sign through the format, e.g. -12.034 is
                        ' shown as "-12.03".
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.00"

                    ' Unlike the other supply names, this one has no "V" after the number. A slot
                    ' must carry exactly "+2,75 supply (Vref)" to be matched here.
                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.00"

                    ' Comparator channel numbers are one-based and the array is zero-based: CH1
                    ' reads entry 0 and CH5 reads entry 4, so strctComparatorModule needs at least
                    ' five entries. Thresholds and measurements show three decimals, e.g. 2.7504 V
                    ' is shown as "2.750".
                    Case "Comp. CH1 tresh. value pos."
                        ' Positive thresholds come from the adjusted-threshold field of each
                        ' comparator entry, not from a raw threshold.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 tresh. value pos."
                        ' CH2 maps to entry 1, following the one-based name to zero-based index
                        ' rule.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 tresh. value pos."
                        ' CH5 reads entry 4, the highest comparator index this method touches.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    ' Negative thresholds are matched only for CH1 to CH4. A slot named "Comp. CH5
                    ' tresh. value neg." finds no Case and keeps its earlier value, unit and
                    ' format.
                    Case "Comp. CH1 tresh. value neg."
                        ' The negative limit is read from its own field,
                        ' dNegAdjustedThresholdValue, so the positive and negative limits of one
                        ' channel can be logged in two separate slots.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    ' The raw value reads the direct measurement field; the filtered channels
                    ' below read a separate field of the same comparator entry.
                    Case "Comp. CH1 raw value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    ' Raw values cover all five channels. CH2 reads entry 1 as with the
                    ' thresholds.
                    Case "Comp. CH2 raw value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 raw value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 raw value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 raw value"
                        ' CH5 raw reads entry 4, the same entry as the CH5 positive threshold.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    ' Filtered values also cover all five channels, with the same name-to-index
                    ' mapping as the raw values.
                    Case "Comp. CH1 filtered value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 filtered value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 filtered value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 filtered value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 filtered value"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.000"

                    ' Format "00" pads to at least two digits and rounds away the fraction: 7.6 °C
                    ' is shown as "08", 23.4 °C as "23", and 105.2 °C still as "105". The unit
                    ' holds the non-ASCII degree sign.
                    Case "Temperature environment"
                        ' Each temperature is read from its own field, one each for environment,
                        ' FPGA and regulator. A negative reading is padded after the sign, e.g.
                        ' -3.6 °C is shown as "-04".
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "00"

                    Case "Temperature FPGA"
                        ' FPGA and regulator temperatures share the environment temperature's unit
                        ' and two-digit format, so all three temperature slots look alike.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "00"

                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "00"


                    ' Controller, deviation and adder channels read the live-view property of the
                    ' matching control, so the logged figure is whatever that control last stored
                    ' there. They show four decimals, e.g. 0.12346 V is shown as "0.1235".
                    Case "Controller3 SetValue"
                        ' The set and actual values of controller 3 come from the two multiplexer
                        ' controls whose selected indices are sent in FSP061. The live-view
                        ' checkbox on the controller tab switches pbLiveViewEnabled on these same
                        ' controls.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_SetValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 ActualValue"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_ActualValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 SetValueDeviation"
                        ' The deviation is taken from the controller 3 difference multiplier
                        ' control, whose multiplier goes out in FSP062. Nothing here subtracts the
                        ' actual value from the set value.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 P_Output"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 I_Output"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 PI_Output"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    ' Controller 1 branches follow the same pattern as controller 3, with the
                    ' controls numbered 1.
                    Case "Controller1 SetValue"
                        ' muxc_SetValueC1 is the control whose index and inversion bit go into
                        ' FSP070.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_SetValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 SetValueDeviation"
                        ' The controller 1 deviation comes from dmc_DifferenceMultiplierControl1,
                        ' whose multiplier is sent in FSP071.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 P_Output"
                        ' picc_PIController1 is the control whose settings, limits and comparator
                        ' thresholds go out in FSP072 to FSP074.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    ' The summands read multiplexer controls, while the sum output reads the adder
                    ' control itself.
                    Case "Adder1Summand1"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_Adder1Summand1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Adder1Summand2"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_Adder1Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Adder1SumOut"
                        ' The sum output of adder 1 reads mmc_Adder1, the same control whose
                        ' 24-bit min/max limits are sent in FSP078.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    ' Controller 2 branches mirror controller 1, reading the controls numbered 2.
                    ' The order of Cases in the Select does not matter here, because every channel
                    ' name is distinct and only the first matching Case runs.
                    Case "Controller2 SetValue"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_SetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_ActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 SetValueDeviation"
                        ' The controller 2 deviation comes from dmc_DifferenceMultiplierControl2,
                        ' whose multiplier is sent in FSP081.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 P_Output"
                        ' picc_PIController2 is the control whose settings go out in FSP082 to
                        ' FSP084.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"


                    ' Adder 2 mirrors adder 1. Its summand controls are the ones whose indices go
                    ' out in FSP085, with Summand2 first in that field.
                    Case "Adder2Summand1"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_Adder2Summand1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Adder2Summand2"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = muxc_Adder2Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"

                    Case "Adder2SumOut"
                        ' The adder 2 sum reads mmc_Adder2, whose limits are sent in FSP087.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = mmc_Adder2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0000"


                    ' Flow channel numbers are one-based and the array is zero-based, so
                    ' "Waterflow 1" reads element 0 and "Waterflow 2" element 1. One decimal in
                    ' l/min, e.g. 12.34 is shown as "12.3".
                    Case "Waterflow 1"
                        ' dWaterFlowMeasurement_ActValue must hold at least two elements. When a
                        ' slot switches from a voltage channel to a flow channel, "V" is replaced
                        ' by "l/min" and the format changes to one decimal in the same pass.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0"


                    Case "Waterflow 2"
                        ' "Waterflow 2" is the last channel name this method matches. Any other
                        ' name leaves the slot as the previous pass set it.
                        FriendGlobal_strctDataLogger(u16DLUnitCount).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(u16DLUnitCount).sDLChannelValueFormat = "0.0"

                End Select
            End If
        Next
    End Sub


End Class


End Namespace
