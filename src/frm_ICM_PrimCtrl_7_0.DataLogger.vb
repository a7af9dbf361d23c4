Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region " Datalogger Data "

    ''' <summary>
    ''' Copies the current values of this form's channels into the shared logger table, with the
    ''' unit and display format the logger uses for them. It only reads fields the form already
    ''' holds. A logged value is therefore only as recent as the last update of that field, and a
    ''' second call without an update writes the same numbers again.
    ''' </summary>
    Private Sub DataLogger_Fill()
        ' The counter only indexes the logger table. The test uses And rather than AndAlso, so
        ' both sides are evaluated for every entry. sDLChannelInUseByThisForm must therefore hold
        ' a string even where bDLChannelInUse is False, since String.Contains throws
        ' ArgumentNullException on Nothing. Ownership is a case-sensitive substring test on this
        ' form's Name. If the Name were frm_ICM_PrimCtrl_7_0, a stored frm_ICM_PrimCtrl would also
        ' match it.
        Dim i As Integer

        ' Entries 1 to 20 are visited and entry 0 is never touched. FriendGlobal_strctDataLogger
        ' needs an upper bound of at least 20, or the loop throws IndexOutOfRangeException.
        For i = 1 To 20
            'Check if Channel is in Use
            'Check if ChannelInUse by This Form
            If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) = True Then

                'Look which value shall be added to the dataLogger
                Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName

                    'printsupply (cabplus backplane/ I/O Unit)
                    Case "+1,2V supply"
                        ' Supply rails are logged in volts with two decimals, for example 3.287 is
                        ' shown as 3.29.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        ' Unit and format are written again together with the value on every call,
                        ' so this form replaces whatever another writer left in them for an entry
                        ' it owns. The Select has no Case Else, so an owned entry whose channel
                        ' name matches no Case keeps its previous value, unit and format. Names
                        ' must match exactly, so "+1.2V supply" written with a point would not
                        ' match.
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        ' The unit and format strings are only stored here and nothing is
                        ' formatted in this method, so the value is assigned without any rounding.
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+2,5V supply"
                        ' Values are assigned as held, with no scaling or clamping. An
                        ' out-of-range reading such as 2.9 for the +2,5V supply is therefore
                        ' logged as 2.90 all the same.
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

                    Case "+12,0V supply"
                        ' The four lower rails, +1,2V to +5,0V, are read from the
                        ' dModuleDigitalPower fields. The +12,0V and -12,0V rails and the 2,75
                        ' reference below are read from the dModuleAnalogPower fields.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        ' The negative rail is assigned with its sign, and the "0.00" format keeps
                        ' the minus sign, so -11.987 is shown as -11.99.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+2,75 supply (Vref)"
                        ' Unlike the other rail labels, this label has no V after 2,75. The
                        ' channel name stored in the logger table must carry exactly this text,
                        ' bracketed part included, for the value to be filled.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                        'Comparator
                    Case "Comp. CH1 tresh. value pos."
                        ' The channel names count comparators from 1, but strctComparatorModule is
                        ' indexed from 0. CH1 reads element 0 and CH5 reads element 4, so element
                        ' 4 must exist. Three decimals are kept, so 0.41236 is shown as 0.412.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        ' Each comparator label, including the abbreviation tresh., must equal
                        ' sDLCurrentChannelName character for character. Under the default Option
                        ' Compare Binary, the comparison is also case-sensitive, so "comp. CH1
                        ' tresh. value pos." would not match.
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 tresh. value pos."
                        ' The positive thresholds of CH2 to CH5 read elements 1 to 4 and keep the
                        ' one-step shift described above. A Case written in the same pattern for a
                        ' further channel would shift its index the same way, so a CH6 label would
                        ' read element 5.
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

                    Case "Comp. CH1 tresh. value neg."
                        ' The negative thresholds read dNegAdjustedThresholdValue of the same
                        ' elements used for the positive thresholds above.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        ' The "0.000" format keeps a minus sign, so a negative threshold of
                        ' -0.41236 is shown as -0.412.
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

                    Case "Comp. CH1 raw value"
                        ' Raw channels read dDirectMeasuredValue and the filtered channels further
                        ' down read dFilteredMeasuredValue of the same element. Both share the
                        ' "0.000" format, so the two can be logged side by side with equal
                        ' precision.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        ' Both fields are copied exactly as they are held. No filtering, averaging
                        ' or scaling happens in this method.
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
                        ' CH5 raw reads element 4, which is the highest index of
                        ' strctComparatorModule that this method reads.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH1 filtered value"
                        ' The filtered values of CH1 to CH5 read the same elements 0 to 4 as the
                        ' raw values above, with the same shift between channel number and index.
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

                        'Temperature
                    Case "Temperature environment"
                        ' The "00" format rounds to a whole degree and pads to at least two
                        ' digits. For example, 7.6 is shown as 08, 23.4 as 23 and 104.2 as 104.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        ' The degree sign in this unit is not an ASCII character. Wherever the
                        ' unit string is later written out, the encoding used must be able to
                        ' represent it.
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        ' With "00" a temperature below zero keeps its sign, so -3.2 is shown as
                        ' -03.
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature FPGA"
                        ' The FPGA and regulator temperatures share the environment channel's unit
                        ' and format, and each reads its own field of this form.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                        'Voltage Controller 3
                    Case "Controller3 SetValue"
                        ' Set, actual and deviation values are taken from
                        ' pdValueToBeShownInLiveView of each control rather than from a separate
                        ' field. Four decimals are kept, so 0.12346 is shown as 0.1235.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_SetValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        ' Every controller and adder channel uses four decimals, so small values
                        ' are shown as zero. A deviation of 0.00004, for example, is shown as
                        ' 0.0000.
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_ActualValueC3.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller3 SetValueDeviation"
                        ' The deviation is taken from the difference control's own value and is
                        ' not computed here as set value minus actual value. The logged deviation
                        ' is therefore whatever that control holds at the moment of the call.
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

                        'Voltage Controller 1
                    Case "Controller1 SetValue"
                        ' Case order only matters if a name appeared twice. The first matching
                        ' Case wins and later ones are skipped, so controller 1 can follow
                        ' controller 3 here without effect.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_SetValueC1.pdValueToBeShownInLiveView
                        ' The controller 1 Cases mirror the controller 3 Cases field for field and
                        ' only swap the controls ending in 3 for those ending in 1. If the three
                        ' controller groups are to log alike, a change to one group needs the same
                        ' change in the other two.
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller1 SetValueDeviation"
                        ' The controller 1 deviation comes from dmc_DifferenceMultiplierControl1,
                        ' in the same way as for controller 3.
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

                        'Vmmc 1
                    Case "Adder1Summand1"
                        ' Adder summands and sums use the same four-decimal volt format as the
                        ' controller channels.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder1Summand1.pdValueToBeShownInLiveView
                        ' Each summand is read from its own muxc_ control, and the sum is read
                        ' from mmc_Adder1 rather than added up from the two logged summands in
                        ' this method.
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder1Summand2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder1Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder1SumOut"
                        ' Adder1SumOut reads mmc_Adder1 directly, so changing how the sum is
                        ' formed has no effect here unless that control's
                        ' pdValueToBeShownInLiveView changes.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                        'Voltage Controller 2
                    Case "Controller2 SetValue"
                        ' The controller 2 group follows the same pattern with the controls ending
                        ' in 2. Its set value comes from muxc_SetValueC2, and its actual value
                        ' from muxc_ActualValueC2.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_SetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_ActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Controller2 SetValueDeviation"
                        ' The controller 2 deviation comes from dmc_DifferenceMultiplierControl2.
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

                        'Vmmc 2
                    Case "Adder2Summand1"
                        ' The adder 2 channels mirror the adder 1 channels. They read
                        ' muxc_Adder2Summand1, muxc_Adder2Summand2 and, for the sum, mmc_Adder2.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder2Summand1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder2Summand2"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = muxc_Adder2Summand2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "Adder2SumOut"
                        ' As with adder 1, the logged sum is the adder control's own value and not
                        ' a sum formed here.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                        'waterflow
                    Case "Waterflow 1"
                        ' Waterflow 1 reads element 0 of dWaterFlowMeasurement_ActValue and
                        ' Waterflow 2 reads element 1. Flow is logged in l/min with one decimal,
                        ' so 12.34 is shown as 12.3.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        ' dWaterFlowMeasurement_ActValue needs at least two elements. If it has
                        ' fewer, an entry named Waterflow 2 makes element 1 throw
                        ' IndexOutOfRangeException.
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"

                    Case "Waterflow 2"
                        ' Waterflow 2 uses the same unit and one-decimal format as Waterflow 1.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "l/min"
                        ' Each index from 1 to 20 is visited once and at most one Case runs for
                        ' it, so an entry is written at most once per call. The loop does not stop
                        ' after a match, and every owned entry is filled in a single pass.
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0"

                End Select
            End If
        Next i


    End Sub

#End Region


End Class
End Namespace
