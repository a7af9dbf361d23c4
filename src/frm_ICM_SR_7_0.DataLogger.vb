' Copies live readings from this form into the shared data-logger slot array, and tells controls
' on a newly selected tab page that they are now visible. DataLogger_Fill walks the logger slots,
' keeps only those marked in use and owned by this form, and sets each slot's value, unit text and
' number format according to the slot's channel name. The values are read from fields and child
' controls that other parts of the form keep up to date. As a result, a slot only holds what those
' sources held at the moment of the call. The tab handler works separately, forwarding a selection
' event to any child control that implements IMyTabPageWasSelected.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Constants

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "Controls"

#End Region 'Controls


#Region "Declarations"

#Region "Measurements"
#Region "Comparators"



    ' ----> "Maintenance Screen Measurements"

    ' ... Digital Power Supply
    ' ... Analog Power Supply

#End Region 'Comparators
#End Region 'Measurements


#Region "Balance Control"

#Region "Adder"

#End Region 'Adder
#End Region 'Balance Control

#Region "Integrator"

#End Region 'Integrator

#End Region 'Declarations


#Region "Data Logger"

    ''' <summary>
    ''' Takes a snapshot rather than subscribing to changes: every call overwrites value, unit and
    ''' format for each matching slot from the form's current state. Calling it before the source
    ''' fields are refreshed logs stale numbers. Slots owned by other forms, and slots that are not
    ''' in use, are left untouched, so several forms can fill the same array without overwriting
    ''' each other's channels.
    ''' </summary>
    Private Sub DataLogger_Fill()

        ' Visits slots 1 through 20 only. A slot at index 0, if the array has one, is never read
        ' or written here, and a slot above 20 would also be ignored.
        For intI As Integer = 1 To 20

            ' Ownership is a substring test on the form's Name, not an equality test. A stored
            ' owner text such as "frm_ICM" matches a form named "frm_ICM_SR_7_0", so any form
            ' whose name contains the stored text claims the slot. Because And is used instead of
            ' AndAlso, the name check is evaluated for every slot, including slots that are not in
            ' use.
            If FriendGlobal_strctDataLogger(intI).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(intI).sDLChannelInUseByThisForm) = True Then

                ' The channel name chosen for the slot is the only key that decides which source
                ' value is copied. It must match one of the Case strings below character for
                ' character, including the comma decimal separators and spacing.
                Dim sVariableName As String = FriendGlobal_strctDataLogger(intI).sDLCurrentChannelName

                ' Has no Case Else, so a slot whose name matches none of the strings keeps the
                ' value, unit and format it already had. The format strings use .NET custom
                ' numeric notation. For example, 1.2346 gives "1.23" with "0.00" and "1.235" with
                ' "0.000".
                Select Case sVariableName

                    ' The supply-voltage channels copy the module's measured digital and analog
                    ' supply fields directly, all in volts with two decimals. Each name maps to
                    ' one field, for example "+12,0V supply" to the positive 12 V analog field.
                    Case "+1,2V supply"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.00"

                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.00"

                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.00"

                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.00"

                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.00"

                    ' The name string here has no V after 2,75, unlike the other supply names, so
                    ' a stored channel name must be spelled exactly this way to match.
                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.00"


                    ' The comparator channels map "CHn" to strctComparatorModule(n - 1), because
                    ' that array is indexed from zero. For example, CH3 reads element 2. This
                    ' block copies the positive adjusted threshold, shown with three decimals.
                    Case "Comp. CH1 tresh. value pos."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 tresh. value pos."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 tresh. value pos."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 tresh. value pos."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 tresh. value pos."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"


                    ' Same channel-to-index mapping as above, but this block copies the negative
                    ' adjusted threshold field. It covers CH1 to CH4, so a CH5 name of this kind
                    ' falls through with no change.
                    Case "Comp. CH1 tresh. value neg."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 tresh. value neg."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 tresh. value neg."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 tresh. value neg."
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"


                    ' Raw channels copy the directly measured value of each comparator entry. CH1
                    ' to CH5 map to indices 0 to 4.
                    Case "Comp. CH1 raw value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 raw value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 raw value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 raw value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 raw value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"


                    ' Filtered channels copy the filtered measured value of the same comparator
                    ' entries, using the same CHn to index n - 1 mapping as the raw channels.
                    Case "Comp. CH1 filtered value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH2 filtered value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH3 filtered value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH4 filtered value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Comp. CH5 filtered value"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"


                    ' For the mux balance controls, the channel name equals the control's field
                    ' name, and the value logged is whatever that control currently exposes for
                    ' its live view. This means the logger shows the same number the screen does.
                    Case "MuxControlBalanceCtrl_1_1"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = MuxControlBalanceCtrl_1_1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "MuxControlBalanceCtrl_1_2"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = MuxControlBalanceCtrl_1_2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "MuxControlBalanceCtrl_2_1"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = MuxControlBalanceCtrl_2_1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "MuxControlBalanceCtrl_2_2"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = MuxControlBalanceCtrl_2_2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    ' The deviation channel reads the live-view value of
                    ' DifferenceMultiplierControl1, not a separately computed difference, so it
                    ' follows whatever that control last produced.
                    Case "Controller SetValueDeviation"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Controller P_Output"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Controller I_Output"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Controller PI_Output"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"


                    ' Set value and actual value come from the two elements of dBalanceAdderXOut:
                    ' element 0 for the set value and element 1 for the actual value.
                    Case "Controller SetValue"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dBalanceAdderXOut(0)
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    ' Uses four decimals instead of three, so 0.12345 is logged as "0.1235" rather
                    ' than "0.123".
                    Case "Controller ActualValue"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dBalanceAdderXOut(1)
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.0000"

                    ' The adder sum channels number from one while dAdderXSumOut indexes from
                    ' zero: Adder 1 reads element 0 and Adder 2 reads element 1.
                    Case "Adder 1 SumOut"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dAdderXSumOut(0)
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"

                    Case "Adder 2 SumOut"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = dAdderXSumOut(1)
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.000"


                    ' The water-flow channels are the only ones in litres per minute, with one
                    ' decimal. For example, 12.34 is shown as "12.3". Each value is taken from the
                    ' live-view value of its measurement control.
                    Case "Waterflow 1"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = WaterMeasurementControl01.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.0"

                    Case "Waterflow 2"
                        FriendGlobal_strctDataLogger(intI).dDLCurrentChannelValue = WaterMeasurementControl02.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(intI).sDLChannelUnit = "l/min"
                        FriendGlobal_strctDataLogger(intI).sDLChannelValueFormat = "0.0"

                End Select
            End If
        Next
    End Sub

#End Region

#Region "Tabpages"

    ''' <summary>
    ''' When the tab selection changes, each direct child control of the newly selected page that
    ''' implements IMyTabPageWasSelected is asked to refresh its states at once. The test reflects
    ''' over the control's interface list, which also matches interfaces inherited from base
    ''' classes. Only the page's own Controls collection is scanned, so a control nested inside a
    ''' panel or group box on the page is not reached and does not receive the call.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged

        'Go through all controls of the selected tabpage
        For Each ctrlFromSelectedTabPage As Control In tabctl_FunctionalityCollection.SelectedTab.Controls

            'Does this custom control implement the IMyTabPageWasSelected interface...
            If (ctrlFromSelectedTabPage.GetType().GetInterfaces().Contains(GetType(IMyTabPageWasSelected)) = True) Then

                'Call the Method to immediately read the states
                DirectCast(ctrlFromSelectedTabPage, IMyTabPageWasSelected).MyTabPageWasSelected()
            End If
        Next

    End Sub

#End Region


End Class
End Namespace
