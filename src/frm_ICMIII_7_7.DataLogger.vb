' Copies live readings held by this form into the shared data-logger channel table, so logged
' values follow what the form currently shows. DataLogger_Fill walks the global
' FriendGlobal_strctDataLogger slots and keeps those that are flagged in use and assigned to this
' form by name. For each kept slot, the channel name chooses the source: supply voltages,
' comparator thresholds and measurements, temperatures, the three controller chains with their
' adders, or the two water-flow values. Each matched slot gets a value, a unit and a display
' format string, so a reader of the table finds all three in one place. The method reads whatever
' those form fields hold when it is called, so logged values reflect the last update made before
' the call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
	Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Refreshes the value, unit and format of every logger slot this form owns. The method returns
    ''' nothing: its result lives in the global array. A slot that fails the ownership test, or that
    ''' carries a channel name not listed below, keeps exactly what it held before the call.
    ''' </summary>
    Private Sub DataLogger_Fill()
        Dim i As Integer

        ' Visits slots 1 through 20 of the global table by direct index. The array therefore needs
        ' an upper bound of at least 20, or the access raises IndexOutOfRangeException. Slot 0 is
        ' not visited.
        For i = 1 To 20
            ' A slot qualifies only if it is flagged in use and this form's Name contains the
            ' slot's owner string. Contains is a substring test, so an owner string such as
            ' frm_ICMIII_7 matches this form and any other form whose Name includes that text.
            ' VB's And evaluates both sides, so Contains also runs for unused slots. A Nothing
            ' owner string would therefore make String.Contains throw ArgumentNullException.
            If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then

                ' The channel name is compared with fixed labels exactly as written, including
                ' commas as decimal separators and the spelling tresh. Any code that stores
                ' channel names must produce these same strings. Renaming a label here silently
                ' sends that channel to Case Else, where nothing is updated.
                Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName

                    ' Supply-voltage channels each copy one form field, in volts with two
                    ' decimals. As a .NET custom numeric format, "0.00" shows 1.238 as 1.24 and 5
                    ' as 5.00.
                    Case "+1,2V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        ' Unit and format are written together with the value on every call. A
                        ' slot that is switched to another channel between calls therefore picks
                        ' up the new unit and format on the next call, not just the new value.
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

                    ' The two 12 V rails come from the analog-side fields, while the lower
                    ' supplies come from digital ones. The negative rail keeps its sign, so "0.00"
                    ' renders -11.96 as -11.96.
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    ' The reference-voltage channel uses the same volts and two-decimal format as
                    ' the other supplies. Its source is dModuleAnalogPowerPos2_75V.
                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    ' Comparator channel numbers map to zero-based indices into
                    ' strctComparatorModule. CH1 reads element 0, and CH5 reads element 4.
                    ' Comparator values use three decimals, so 0.12345 shows as 0.123.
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

                    ' Negative thresholds read dNegAdjustedThresholdValue from the same element as
                    ' the matching positive case. For example, CH1 pos and CH1 neg both read
                    ' element 0, but from different fields.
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

                    ' Raw channels take dDirectMeasuredValue, again with CH1 at element 0 through
                    ' CH5 at element 4. The unit and three-decimal format match the threshold
                    ' channels.
                    Case "Comp. CH1 raw value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 raw value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 raw value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 raw value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 raw value"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    ' Filtered channels take dFilteredMeasuredValue from the same comparator
                    ' elements as the raw channels. Logging both side by side lets the two values
                    ' of one channel be compared.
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

                    ' Temperatures use the "00" format. As a .NET custom numeric format this
                    ' rounds to a whole number and pads to at least two digits, so 7.6 shows as 08
                    ' and 123.4 as 123. The degree sign in the unit is a non-ASCII character, so
                    ' this file must be saved in an encoding that keeps it.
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

                    ' Controller 3 values are read from properties of controls on this form: set
                    ' and actual value from muxc_SetValueC3 and muxc_ActualValueC3, and the
                    ' deviation from dmc_DifferenceMultiplierControl3. The logger gets whatever
                    ' those controls last stored. Controller channels use four decimals, so
                    ' 0.123456 shows as 0.1235.
                    Case "Controller3 SetValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_SetValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_ActualValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 SetValueDeviation"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 P_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 I_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 PI_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = picc_PIController3.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    ' Controller 1 follows the same pattern as Controller 3, using the objects
                    ' ending in 1. The order of the Case blocks has no effect here, because every
                    ' label is distinct and a name can match at most one of them.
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

                    ' Adder 1 logs both summands from muxc_Adder1Summand1 and muxc_Adder1Summand2,
                    ' and the sum from mmc_Adder1. All three use volts and four decimals like the
                    ' controller channels.
                    Case "Adder1Summand1"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder1Summand1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder1Summand2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder1Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder1SumOut"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    ' Controller 2 repeats the Controller 1 pattern, using the objects ending in
                    ' 2.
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

                    ' Adder 2 mirrors Adder 1, using the Adder2 summand controls and mmc_Adder2
                    ' for the sum.
                    Case "Adder2Summand1"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder2Summand1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder2Summand2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder2Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder2SumOut"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    ' Water-flow channels index dWaterFlowMeasurement_ActValue from zero:
                    ' Waterflow 1 reads element 0 and Waterflow 2 reads element 1. They are logged
                    ' in l/min with one decimal, so 12.34 shows as 12.3.
                    Case "Waterflow 1"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"

                    Case "Waterflow 2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"

                    ' An unlisted name changes nothing in the slot. Its value, unit and format
                    ' stay as they were, so an owned slot whose channel this form does not handle
                    ' keeps its earlier or default contents.
                    Case Else
                        ' nothing to do
                End Select
            End If
        Next
    End Sub

End Class
End Namespace
