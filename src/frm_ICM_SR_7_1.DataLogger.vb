' Copies live readings held by this form into the shared data-logger table, and tells controls on
' a newly selected tab page that their page was chosen. DataLogger_Fill walks the global
' FriendGlobal_strctDataLogger array in mod_Variables. For each entry that is in use and claimed
' by this form, it matches the channel name against a fixed set of labels. It then writes that
' entry's current value, unit and format string from form fields, comparator structures and child
' controls. The tab handler goes over the selected page's controls and calls MyTabPageWasSelected
' on each control that implements IMyTabPageWasSelected.
Imports NationalInstruments.NI4882
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending, IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts

    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Rewrites the value, unit and format of each matching logger entry in place and returns
    ''' nothing, so readers of the global table see this form's readings as they stood at the last
    ''' call. Only entries whose channel name matches one of the Case labels below are changed. All
    ''' values are read from state the form already holds, and nothing here measures anything by
    ''' itself.
    ''' </summary>
    Private Sub DataLogger_Fill()

        'Auflistung aller Istwerte zum Einspeisen in die Datalogger Klasse
        '--------------------------------------------------------------

        Dim iLoopParam As Integer

        ' Visits entries 1 through 20 only, so whatever lies at index 0 of the global array is
        ' never touched by this loop.
        For iLoopParam = 1 To 20

            ' An entry is handled only if it is flagged in use and this form's Name contains the
            ' entry's owner string. The match is a substring test, not equality: an owner string
            ' of "ICM_SR" would claim the entry for any form whose Name contains that text.
            ' Because the operator is And rather than AndAlso, Contains is evaluated even for
            ' entries that are not in use.
            If mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).bDLChannelInUse = True And Me.Name.Contains(mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelInUseByThisForm) Then

                ' The channel name must equal a Case label exactly under the project's Option
                ' Compare setting. A name that matches no label leaves the entry's previous value,
                ' unit and format unchanged.
                Select Case mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLCurrentChannelName

                    ' The supply-rail channels read form-level voltage fields and use the format
                    ' "0.00". As a .NET custom numeric format, that would render 1.2349 as "1.23".
                    Case "+1,2V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+2,5V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+3,3V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+5,0V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    ' The two 12 V rails come from the analog supply fields rather than the
                    ' digital ones used for the 1.2 V to 5.0 V rails above.
                    Case "+12,0V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "-12,0V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    ' This label has no "V" after 2,75. A logger channel must carry exactly this
                    ' text, including the spaces and the bracketed part, to receive the value.
                    Case "+2,75 supply (Vref)"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    ' The comparator channel numbers are one-based in the labels but zero-based in
                    ' strctComparatorModule. For example, "Comp. CH1" reads element 0 and "Comp.
                    ' CH5" reads element 4.
                    Case "Comp. CH1 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' Only CH1 to CH4 are listed for the negative thresholds, which read elements
                    ' 0 to 3. A channel named for a fifth negative threshold matches no case and
                    ' keeps its old value.
                    Case "Comp. CH1 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' Raw channels take dDirectMeasuredValue from the same comparator element as
                    ' their threshold channels, for all five comparators.
                    Case "Comp. CH1 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' Filtered channels take dFilteredMeasuredValue, so the raw and filtered
                    ' readings of one comparator can be logged side by side from the same struct
                    ' element.
                    Case "Comp. CH1 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' These four channel names are the same as the names of the balance controls
                    ' they read. Each value comes from that control's pdValueToBeShownInLiveView,
                    ' the same property used by the other control-based channels below.
                    Case "MuxControlBalanceCtrl_1_1"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_1_1.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "MuxControlBalanceCtrl_1_2"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_1_2.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "MuxControlBalanceCtrl_2_1"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_2_1.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "MuxControlBalanceCtrl_2_2"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_2_2.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' The set-value deviation is read from DifferenceMultiplierControl1, not from
                    ' the PI controller used by the next three cases.
                    Case "Controller SetValueDeviation"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Controller P_Output"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Controller I_Output"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Controller PI_Output"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' The set value and actual value are elements 0 and 1 of dBalanceAdderXOut.
                    ' Swapping these indices would exchange the two logged curves without any
                    ' error.
                    Case "Controller SetValue"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dBalanceAdderXOut(0)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' This is the only channel given four decimals ("0.0000"). An actual value of
                    ' 0.12345 would format as "0.1235", against "0.123" for the set value.
                    Case "Controller ActualValue"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dBalanceAdderXOut(1)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.0000"
                    ' The adder numbering is one-based in the labels, while dAdderXSumOut is
                    ' indexed from 0. "Adder 1" reads element 0 and "Adder 2" reads element 1.
                    Case "Adder 1 SumOut"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dAdderXSumOut(0)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Adder 2 SumOut"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dAdderXSumOut(1)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' The water-flow channels are the only ones not in volts. Their unit is
                    ' "l/min" and their format "0.0", so 3.46 would render as "3.5".
                    Case "Waterflow 1"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = WaterMeasurementControl01.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "l/min"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.0"
                    Case "Waterflow 2"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = WaterMeasurementControl02.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "l/min"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.0"
                End Select

            End If

        Next

    End Sub

    ''' <summary>
    ''' Runs each time the selected page of tabctl_FunctionalityCollection changes. It lets controls
    ''' on that page react to becoming visible without this form knowing their concrete types.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged

        ' Controls enumerates only the page's direct children. A control nested inside a panel or
        ' group box on the page is not visited and gets no notification.
        Dim objControlEnum As IEnumerator = Me.tabctl_FunctionalityCollection.SelectedTab.Controls.GetEnumerator

        While objControlEnum.MoveNext

            ' Every element of a Controls collection is a Control, so this CType conversion
            ' succeeds for each item the enumerator returns.
            Dim ctlControl As Control = CType(objControlEnum.Current, Control)
            ' GetInterfaces lists every interface the runtime type implements, including those
            ' inherited from base classes. A control therefore qualifies even when only its base
            ' class implements IMyTabPageWasSelected.
            If ctlControl.GetType.GetInterfaces.Contains(GetType(IMyTabPageWasSelected)) Then
                ' The interface check above has passed, so TryCast yields a non-null reference
                ' here, and the call goes to that control's own MyTabPageWasSelected. Controls are
                ' notified one after another in the order the enumerator returns them.
                TryCast(ctlControl, IMyTabPageWasSelected).MyTabPageWasSelected()
            End If

        End While

    End Sub

End Class
End Namespace
