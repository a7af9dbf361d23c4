' Feeds this form's live module readings into a shared 20-slot data-logger table, and reacts to
' the ADC calibration control's start and end events. DataLogger_Fill scans the global
' FriendGlobal_strctDataLogger slots. For each slot that is in use and claimed by this form, it
' copies the matching module field into the slot, along with a display unit and a number format.
' The calibration handler either sends the unity DCCT correction factor to the module or writes
' the configured factor to the parameters, depending on the Boolean carried by the event.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_1
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Member Variables"

    ''' <summary>
    ''' Only slots 1 to 20 are visited, so an element 0, if the array has one, is never filled here.
    ''' A slot is claimed when its owner string appears anywhere inside this form's Name, which
    ''' makes the match a substring test rather than equality. Each call overwrites the value, unit
    ''' and format, so the logger holds the module fields as they were at the moment of the call.
    ''' </summary>
    Private Sub DataLogger_Fill()
        For i As Integer = 1 To 20
            ' And does not short-circuit, so both conditions are evaluated for every slot,
            ' including the Contains call on slots that are not in use.
            If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then

                ' Channel names must match these literals exactly, including case, spaces and the
                ' comma used as decimal separator. A name with no matching Case leaves the slot's
                ' previous value, unit and format unchanged.
                Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName

                    'ANALOG VALUES
                    Case "+1,2V supply"
                        ' Supply rails are shown with two decimals, so a reading of 1.196 displays
                        ' as 1.20.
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

                    ' The +12 V, -12 V and Vref channels read the analog power fields, while the
                    ' 1.2 V to 5.0 V channels above read the digital power fields.
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    ' Comparator thresholds and inputs keep three decimals, so 1.23456 formats as
                    ' 1.235.
                    Case "Comp. direct value thresh. pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value thresh. pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. direct value thresh. neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value thresh. neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. direct value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. direct value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                        'TEMPERATURES
                    Case "Temperature environment"
                        ' The format 00 shows temperatures as whole numbers padded to at least two
                        ' digits, so 7.6 displays as 08 and 123.4 as 123.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dAnalogRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dDigitalRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature ADC frontend"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dADCTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                        'MAIN ADC
                    Case "Main 18Bit ADC"
                        ' The main ADC reading keeps six decimals with at least two integer
                        ' digits, so 2.5 formats as 02.500000.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dMainADCValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00.000000"

                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' One handler serves both the calibration event and the data-measurement event of
    ''' UserControl_ADCCalibration, and nothing in it tells the two apart. Only e.bBooleanArg
    ''' decides whether the unity factor goes to the module or the configured factor goes to the
    ''' parameters.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_StartOrEndOfCalibrationDetected(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected

        ' Both calibration events and both data-measurement events arrive here, and bBooleanArg
        ' alone picks the branch. When it is True, only the DCCT correction factor goes to the
        ' module, as a "WR" request addressed by USI and module number. The factor is calculated
        ' from the unity factor, converted to Long and sent as an 8-character hex string. When it is
        ' False, the configured factor is written to the parameters instead.
        If e.bBooleanArg = True Then

            'Write only correction factor to backplane
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                         "FSP064_DCCT_CorrectionFactor", _
                                                         mod_Convert.mod_Convert_LongToHexString _
                                                         (CalculateDCCTCorrectionFactorForParameters(mod_Convert.mod_Convert_StringToDouble(csUnityCorrectionFactor)), 8))

        Else

            'During calibration correction factor is set to initial value. Write this value to the parameters
            WriteFSP064_CorrectionFactorConfiguration()

        End If

    End Sub


#End Region

End Class
End Namespace
