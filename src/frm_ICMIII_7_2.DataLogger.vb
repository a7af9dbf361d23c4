Option Strict On
Imports System
Imports System.Runtime.InteropServices
Imports NationalInstruments.NI4882
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form
    Implements _
    Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
    IInterlockNotPending, _
    IInterlockNotMemorized, _
    Iplst_AllInterlockTexts, _
    IpsModuleName, _
    Ichk_AddConfigurationToParameters, _
    ISendModuleConfiguration

#Region "Datalogger"
    ''' <summary>
    ''' Copies this form's current readings into every data logger slot assigned to it. Each match
    ''' also rewrites the unit and format, so those always follow the measurement named in the slot.
    ''' </summary>
    Private Sub DataLogger_Fill()
        ' The counter is declared outside the For statement, so it stays in scope after Next and
        ' holds 21 when the loop finishes; nothing later in the method reads it.
        Dim intCounter As Integer
        ' Only slots 1 through 20 are visited; a slot at index 0, if present, is never written
        ' here.
        For intCounter = 1 To 20
            ' And evaluates both sides, so Contains runs for every slot, including unused ones.
            ' sDLChannelInUseByThisForm must never be Nothing in any of the 20 slots, or
            ' String.Contains throws ArgumentNullException. The match is a substring test on this
            ' form's Name, so a stored value that is only part of the name also claims the slot.
            ' For example, "frm_ICMIII_7" matches "frm_ICMIII_7_2".
            If FriendGlobal_strctDataLogger(intCounter).bDLChannelInUse = True _
            And Me.Name.Contains(FriendGlobal_strctDataLogger(intCounter).sDLChannelInUseByThisForm) Then
                ' Channel names must equal the Case literals exactly, including the spellings
                ' "tresh." and "Tempera." and the comma decimal separators. A name with no
                ' matching Case leaves value, unit and format as they were from the previous pass
                ' or initial setup.
                Select Case FriendGlobal_strctDataLogger(intCounter).sDLCurrentChannelName
                    ' Each Case below writes the same three fields in the same order: the reading,
                    ' then its unit, then its format string. Select Case stops at the first match
                    ' and every literal in this list is distinct, so at most one branch runs per
                    ' slot and a slot receives exactly one reading per call.
                    Case "+1,2V supply"
                        ' The slot receives a snapshot taken when this method runs and does not
                        ' follow later changes to the form field, so a consumer sees the value
                        ' from the most recent call. Under Option Strict On the source must
                        ' convert to the type of dDLCurrentChannelValue by a widening conversion,
                        ' or the line does not compile.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dModuleDigitalPowerPos1_2V
                        ' The unit is rewritten on every pass, not only the first. A slot whose
                        ' channel name changed since the last call therefore gets the unit of its
                        ' new measurement here.
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        ' Supply voltages keep two decimals. For example, 3.2871 shows as "3.29".
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.00"
                    ' The 2,5 V reading, like the 1,2 V one above, comes from a
                    ' dModuleDigitalPower field; only the source field differs between these
                    ' branches.
                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.00"
                    ' Same pattern with the 3,3 V field. The format "0.00" pads as well as rounds,
                    ' so a reading of exactly 3.3 shows as "3.30".
                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.00"
                    ' The 5,0 V branch is the last of the four that read dModuleDigitalPower
                    ' fields; the 12 V, -12 V and 2,75 V branches below read dModuleAnalogPower
                    ' fields.
                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.00"
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.00"
                    ' If the field holds a negative number, "0.00" keeps the minus sign, so
                    ' -11.984 shows as "-11.98".
                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.00"
                    ' Unlike the other supply names, this literal has no "V" after the number, and
                    ' a slot must carry it exactly so.
                    Case "+2,75 supply (Vref)"
                        ' The value comes from dModuleAnalogPowerPos2_75V, whose name does carry
                        ' the V, so only the Case literal, not the source field, differs in
                        ' spelling from its neighbours.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.00"
                    ' Comparator channels CHn read strctComparatorModule(n - 1), so CH1 to CH5 use
                    ' indices 0 to 4.
                    Case "Comp. CH1 tresh. value pos."
                        ' Comparator entries switch to three decimals. The format pads as well as
                        ' rounds, so a threshold of 1.5 shows as "1.500" and 0.12349 as "0.123".
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(0).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value pos."
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    ' CH5 reads index 4, so strctComparatorModule must hold at least five elements
                    ' whenever a slot carries a CH5 name. With fewer, this line throws
                    ' IndexOutOfRangeException and the remaining slots in the loop are not
                    ' updated.
                    Case "Comp. CH5 tresh. value pos."
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    ' Negative thresholds are listed only for CH1 to CH4, so a name "Comp. CH5
                    ' tresh. value neg." matches no Case and its slot is left unchanged.
                    Case "Comp. CH1 tresh. value neg."
                        ' Negative thresholds come from dNegAdjustedThresholdValue of the same
                        ' comparator element used by the matching positive branch above, with the
                        ' same unit and three-decimal format.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(0).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    ' CH4 uses index 3, the highest among the negative-threshold branches, so
                    ' these branches need only four comparator elements.
                    Case "Comp. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    ' Measured values use dDirectMeasuredValue, one of two readings kept per
                    ' comparator element. The filtered branches below read dFilteredMeasuredValue
                    ' from the same element, so logging both puts the direct and filtered figures
                    ' for one channel side by side.
                    Case "Comp. CH1 meas. value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 meas. value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 meas. value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 meas. value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    ' Unlike the negative thresholds, measured values cover all five channels, CH1
                    ' to CH5.
                    Case "Comp. CH5 meas. value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH1 filtered value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 filtered value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 filtered value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 filtered value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    ' Filtered values also cover CH1 to CH5, so this is the second branch that
                    ' needs a fifth comparator element.
                    Case "Comp. CH5 filtered value"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.000"
                    ' Temperatures switch the unit to "°C". The degree sign is a non-ASCII
                    ' character, so whatever displays or writes the slot must be able to encode
                    ' it.
                    Case "Temperature environment"
                        ' The environment, FPGA and regulator temperatures each read their own
                        ' form field rather than an indexed array, so these three branches cannot
                        ' go out of range.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "°C"
                        ' Read as a .NET custom numeric format, "00" gives a whole number with at
                        ' least two digits. For example, 7.6 shows as "08" and 123.4 as "123".
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "00"
                    ' If the FPGA temperature field holds a negative value, "00" keeps the sign
                    ' and pads to two digits, so -3.2 shows as "-03".
                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "00"
                    ' The regulator reading uses the same unit and whole-number format as the
                    ' other temperatures, so decimals are dropped after rounding: 41.7 shows as
                    ' "42".
                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "00"
                    ' External sensors are numbered from 1 in the channel name but from 0 in
                    ' dExtTempSensor, so sensor 4 reads index 3.
                    Case "Tempera. ext. sensor 1"
                        ' External sensors share the "°C" unit and "00" format with the onboard
                        ' temperatures, so all temperature channels look alike in the log.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dExtTempSensor(0)
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 2"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dExtTempSensor(1)
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 3"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dExtTempSensor(2)
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "00"
                    ' Sensor 4 reads index 3, so dExtTempSensor must hold at least four elements
                    ' whenever a slot names this sensor. A shorter array throws
                    ' IndexOutOfRangeException on this branch.
                    Case "Tempera. ext. sensor 4"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dExtTempSensor(3)
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "00"
                    ' Controller signals are taken from each control's live-view property, so they
                    ' show whatever that control currently displays.
                    Case "Controller1 SetValue"
                        ' The set value is read through pdValueToBeShownInLiveView on
                        ' muxc_SetValueC1, the same property the actual-value branch below reads
                        ' on muxc_ActualValueC1.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.muxc_SetValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        ' Controller values keep four decimals. For example, 1.23456 shows as
                        ' "1.2346".
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 SetValueDeviation"
                        ' The deviation is copied from dmc_DifferenceMultiplierControl1's
                        ' live-view property, not computed by subtracting the set and actual
                        ' values here. This method does no arithmetic of its own, and every logged
                        ' figure is copied as read.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    ' The three PI branches read pdPI_Out_P_Value, pdPI_Out_I_Value and
                    ' pdPI_Out_PI_Value from picc_PIController1 directly rather than through a
                    ' live-view property, so each term can be logged in its own slot.
                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.picc_PIController1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.picc_PIController1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.picc_PIController1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    ' AdderSumOut has no controller number in its name and reads mmc_Adder1. It is
                    ' the only adder listed, so no Controller 2 adder channel exists among these
                    ' Case literals.
                    Case "AdderSumOut"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    ' The Controller 2 branches mirror Controller 1 one for one, swapping in
                    ' muxc_SetValueC2, muxc_ActualValueC2, dmc_DifferenceMultiplierControl2 and
                    ' picc_PIController2. When a branch is added for one controller, the other has
                    ' no matching channel until one is added there too.
                    Case "Controller2 SetValue"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.muxc_SetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.muxc_ActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.picc_PIController2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.picc_PIController2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.picc_PIController2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0000"
                    ' Waterflow n reads dWaterFlowMeasurement_ActValue(n - 1).
                    Case "Waterflow 1"
                        ' Flow values change the unit to "l/min". As in every branch here, the
                        ' unit string is stored verbatim, and the reading is not converted from
                        ' any other unit.
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dWaterFlowMeasurement_ActValue(0)
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "l/min"
                        ' Flow keeps one decimal. For example, 12.34 l/min shows as "12.3".
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0"
                    ' Waterflow 2 reads index 1, so dWaterFlowMeasurement_ActValue must hold at
                    ' least two elements whenever a slot names this channel.
                    Case "Waterflow 2"
                        FriendGlobal_strctDataLogger(intCounter).dDLCurrentChannelValue = Me.dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelUnit = "l/min"
                        ' There is no Case Else after this branch, so an unmatched name raises
                        ' nothing. A misspelt slot name therefore fails silently, while an
                        ' out-of-range index in a matched branch throws.
                        FriendGlobal_strctDataLogger(intCounter).sDLChannelValueFormat = "0.0"
                End Select
            End If
        Next intCounter
    End Sub
#End Region


End Class
End Namespace
