Imports System.Security.Cryptography.X509Certificates
Imports NationalInstruments.NI4882
Imports System.Math
Imports ACU_Controls
Imports MessagingToolkit.QRCode.Codec
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Drawing
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName

    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "--- interfaces, events, delegates user-defined controls ---"

#End Region

#Region "--- collections and other objects ---"

#End Region

#Region "--- further declarations ---"

#End Region

#Region "--- private subs and functions ---"


    ''' <summary>
    ''' Copies this form's current readings into each data logger slot it owns. Each slot gets a
    ''' value, a unit and a .NET custom number format string. Nothing is cleared here, so a slot
    ''' that matches no case below keeps the value, unit and format it already had.
    ''' </summary>
    Private Sub DataLogger_Fill()

        ' Slots 1 to 20 are visited and index 0 never is, so slot numbering here starts at 1.
        ' Changing the bounds changes which slots this form can fill.
        For DLListIndex As Integer = 1 To 20
            ' And is not short-circuiting, so the owner name is read and tested for every slot,
            ' including slots not in use. Ownership is a substring test on this form's Name, not
            ' an equality test. Any stored owner text that occurs inside Me.Name counts as owned,
            ' e.g. a stored "ICMIII_7" would match "frm_ICMIII_7_3".
            If FriendGlobal_strctDataLogger(DLListIndex).bDLChannelInUse _
                And Me.Name.Contains(FriendGlobal_strctDataLogger(DLListIndex).sDLChannelInUseByThisForm) Then

                ' The case labels must match the stored channel names character for character,
                ' including the comma decimal separators and the spelling "tresh.". Editing a
                ' label without editing the stored name silently stops that channel from updating.
                Select Case FriendGlobal_strctDataLogger(DLListIndex).sDLCurrentChannelName
                    ' Supply rails are logged in volts with format "0.00", i.e. two decimals, so
                    ' 1.2049 is written as "1.20" and 12.006 as "12.01".
                    Case "+1,2V supply"
                        ' After a matching case the slot holds whatever value the form field has
                        ' at the moment DataLogger_Fill runs. No averaging, scaling or unit
                        ' conversion happens on the way, so a field that has not been refreshed is
                        ' logged as it stands. The value, unit and format are written together, so
                        ' after a match the unit and format describe the value just written.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        ' When this string is later used as a .NET custom format, the "." is the
                        ' decimal placeholder and the separator printed comes from the culture in
                        ' use. Under a comma culture, for example, 1.2049 appears as "1,20",
                        ' matching the comma style of the channel labels only by coincidence of
                        ' culture.
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.00"
                    ' The four digital rails, +1,2V to +5,0V, read dModuleDigitalPower fields. The
                    ' +12,0V, -12,0V and +2,75 reference channels read dModuleAnalogPower fields,
                    ' so a new rail needs the right field family as well as a new label.
                    Case "+2,5V supply"
                        ' The loop does not stop after the first match. If two owned slots store
                        ' the same channel name, both receive this value, unit and format in the
                        ' same call.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.00"
                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.00"
                    ' Each label appears once in this Select. Select Case takes the first label
                    ' that matches, so a duplicated label would leave its later copy unreachable
                    ' without any warning.
                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.00"
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.00"
                    Case "-12,0V supply"
                        ' The negative rail keeps its sign in the stored value, and the "0.00"
                        ' format prints it. For example, -12.006 is shown as "-12.01". The unit
                        ' stays "V" with no separate polarity marker.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.00"
                    ' Unlike the other rail labels, this one has no "V" after the number and
                    ' carries a "(Vref)" suffix. The stored channel name must use exactly this
                    ' spelling for the slot to pick up dModuleAnalogPowerPos2_75V.
                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.00"

                    ' Comparator channel CHn reads strctComparatorModule(n - 1), so CH1 is index 0
                    ' and CH5 is index 4. All comparator values use "0.000", three decimals, e.g.
                    ' 0.12345 becomes "0.123".
                    Case "Comp. CH1 tresh. value pos."
                        ' strctComparatorModule is indexed with the constants 0 to 4, so it must
                        ' hold at least five entries. An index is evaluated only when its case
                        ' matches. A shorter array therefore raises IndexOutOfRangeException only
                        ' for slots naming a missing channel, not for every call.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    ' The positive threshold channels read only dPosAdjustedThresholdValue of the
                    ' entry. No other threshold field is consulted here, so changing which
                    ' threshold is logged means changing these five cases together.
                    Case "Comp. CH2 tresh. value pos."
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    ' The trailing period in "pos." is part of the label. A stored name without
                    ' it, or with "thresh." spelled differently, matches nothing and the slot is
                    ' left untouched.
                    Case "Comp. CH5 tresh. value pos."
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"

                    ' Negative thresholds have cases for CH1 to CH4 only. A slot named for CH5
                    ' negative therefore falls through the Select and keeps its previous contents.
                    Case "Comp. CH1 tresh. value neg."
                        ' Negative thresholds read dNegAdjustedThresholdValue from the same
                        ' entries the positive cases use. With "0.000", a value of -0.5 is shown
                        ' as "-0.500", so the sign and three decimals are always visible for these
                        ' channels.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    ' CH4 is the last negative-threshold case. To log a fifth negative threshold,
                    ' a case reading strctComparatorModule(4).dNegAdjustedThresholdValue would
                    ' have to be added with a label matching the stored name.
                    Case "Comp. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"

                    ' The raw reading, dDirectMeasuredValue, is logged here. The filtered reading
                    ' of the same channel is a separate channel name below, so both can be logged
                    ' side by side.
                    Case "Comp. CH1 meas. value"
                        ' The raw and filtered labels differ only in "meas." versus "filtered". A
                        ' slot naming one of them never updates the other, and each needs its own
                        ' slot if both are wanted.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 meas. value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 meas. value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 meas. value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    ' CH5 has both raw and filtered measurement cases, while among the thresholds
                    ' it has only the positive one. The set of CH5 channels that update therefore
                    ' differs from that of CH1 to CH4.
                    Case "Comp. CH5 meas. value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"

                    ' These are the filtered counterparts of the "meas. value" channels above and
                    ' use the same index mapping, CHn to index n - 1.
                    Case "Comp. CH1 filtered value"
                        ' The filtered cases only read dFilteredMeasuredValue at call time. When
                        ' raw and filtered channels of the same comparator sit in different slots,
                        ' both are read within this one call, which keeps the pair close together
                        ' in time.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 filtered value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 filtered value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 filtered value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 filtered value"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.000"

                    ' Format "00" shows no decimals and pads to at least two integer digits, with
                    ' rounding. For example, 5.6 becomes "06", 23.4 becomes "23" and 104.5 becomes
                    ' "105". The stored double keeps its full precision; only the text shown is
                    ' rounded.
                    Case "Temperature environment"
                        ' Each of the three board temperatures reads a single form field. The unit
                        ' literal "°C" contains a non-ASCII degree sign, so the source file's
                        ' encoding must keep that character intact or the stored unit text
                        ' changes.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "°C"
                        ' "00" also applies to negative readings, where the minus sign is placed
                        ' before the padded digits. For example, -3.2 is shown as "-03", and a
                        ' reading of 0.3 is shown as "00".
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "00"
                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dFPGATemperatureValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "00"
                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "00"
                    ' External sensor n reads dExtTempSensor(n - 1), so sensors 1 to 4 use indices
                    ' 0 to 3.
                    Case "Tempera. ext. sensor 1"
                        ' The external sensor labels start with the shortened "Tempera." rather
                        ' than "Temperature". dExtTempSensor is indexed 0 to 3, so it needs at
                        ' least four entries. A stored "Tempera. ext. sensor 5" matches no case,
                        ' and that slot keeps its previous contents.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dExtTempSensor(0)
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 2"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dExtTempSensor(1)
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 3"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dExtTempSensor(2)
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "00"
                    Case "Tempera. ext. sensor 4"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dExtTempSensor(3)
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "00"

                    ' Controller set, actual and deviation values are taken from each control's
                    ' pdValueToBeShownInLiveView, so the logger records the same value the live
                    ' view displays. All controller channels use "0.0000", four decimals, e.g.
                    ' 0.123456 becomes "0.1235".
                    Case "Controller1 SetValue"
                        ' Because the value comes from pdValueToBeShownInLiveView rather than from
                        ' an internal result of the control, any change to what a control shows in
                        ' its live view also changes what is logged for that channel.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = muxc_SetValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = muxc_ActualValueC1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 SetValueDeviation"
                        ' No subtraction is done here. The deviation is whatever
                        ' dmc_DifferenceMultiplierControl1 reports, so it need not equal the
                        ' logged ActualValue subtracted from the logged SetValue.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = picc_PIController1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    ' AdderSumOut has no controller number in its name and reads mmc_Adder1.
                    Case "AdderSumOut"
                        ' This is the only case whose label has no controller prefix. A second
                        ' adder would need its own distinct label, because Select Case acts only
                        ' on the first matching label.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = mmc_Adder1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    ' The Controller2 cases mirror Controller1 one to one, using the C2 and 2
                    ' suffixed controls.
                    Case "Controller2 SetValue"
                        ' When a Controller1 case is copied to add a channel, both the label and
                        ' the control reference must change. If only the label changes, the new
                        ' channel logs Controller1's value under a Controller2 name.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = muxc_SetValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = muxc_ActualValueC2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dmc_DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = picc_PIController2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0000"
                    ' Water flow n reads dWaterFlowMeasurement_ActValue(n - 1) and is logged in
                    ' l/min with one decimal, e.g. 3.46 becomes "3.5".
                    Case "Waterflow 1"
                        ' Only flow sensors 1 and 2 have cases, so dWaterFlowMeasurement_ActValue
                        ' needs at least two entries. A slot naming a third flow sensor keeps
                        ' whatever value, unit and format it held before.
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(0)
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "l/min"
                        ' With "0.0", small flows round to zero on display. For example, 0.04 is
                        ' shown as "0.0" while the stored double still holds 0.04.
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0"
                    Case "Waterflow 2"
                        FriendGlobal_strctDataLogger(DLListIndex).dDLCurrentChannelValue = dWaterFlowMeasurement_ActValue(1)
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelUnit = "l/min"
                        ' This is the last case. Any owned slot whose stored name matches none of
                        ' the labels above leaves the Select unchanged, and the loop moves on to
                        ' the next slot index.
                        FriendGlobal_strctDataLogger(DLListIndex).sDLChannelValueFormat = "0.0"
                End Select

            End If
        Next

    End Sub

#End Region

#Region "--- interface implementations & overridden methods ---"

#End Region

End Class
End Namespace
