' Decodes one hex-text frame from a module into the fields of its ADC display form, then copies
' selected form values into the shared data-logger channel table. The caller passes the USI and
' module numbers, which locate the form, the FSP number, which selects the field layout, and the
' frame text, whose data fields start at character 6. Each FSP case cuts fixed character ranges
' with Mid, parses them as hexadecimal, scales them, and writes the results into form fields or
' controls. After decoding, each call refreshes every in-use logger channel owned by this form
' from the form's current fields, whatever the FSP was, so a logged value can come from an earlier
' frame.
Option Explicit On

Namespace Power_Config_Advanced
Module mod_USIDecoder_ADC24BitClass1_7_0
    ''' <summary>
    ''' Positions below are 1-based Mid offsets into sDataToBeDecoded, and each field is a fixed run
    ''' of hex characters; for example, Mid(s, 6, 6) takes characters 6 to 11.
    ''' </summary>
    Friend Sub ADC24BitClass1Decoder_7_0(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        ' Set Form
        Dim FormDataToBeDisplayed As frm_ADC_24Bits_Class1_7_0 = DirectCast(mod_Functions_FormSelect(iUSINr, iModuleNr), frm_ADC_24Bits_Class1_7_0)
        ' Decode the USI Data

        If IsNothing(FormDataToBeDisplayed) Then
            ' With no form found, nothing is decoded and the data logger is not refreshed either;
            ' DirectCast above throws rather than returning Nothing when the found form is of a
            ' different type.
            Exit Sub
        End If

        ' Working variables: the three position counters drive the FSP011 loop, dSetValueConverted
        ' and iADCValue hold intermediate FSP074 and FSP063 results, and iDataLoggerIndex walks
        ' the logger table.
        Dim dSetValueConverted As Double
        Dim iLoopCounter As Integer
        Dim bMirroredBitField As Short
        Dim iByteStringPosition As Integer
        Dim iLastStringPosition As Integer
        Dim iADCValue As Integer
        Dim iDataLoggerIndex As Integer

        ' Handle the different FSPs
        ' Select Case is used with function results instead of constants here
        ' This is a non-standard solutions since the FSP is used as an index for a series of IFs instead of an Enumerate list
        ' But there is no other solution
        Select Case iFSPNr
            ' Case expressions are function results, compared top to bottom until one equals
            ' iFSPNr, so if two names converted to the same number only the first case would run.
            ' An FSP with no matching case decodes nothing but still reaches the data-logger
            ' refresh.
            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                ' FSP 1, ModuleStatus
                If FormDataToBeDisplayed.chk_EnvironmentLiveView.Checked Then
                    ' Status is taken only while live view is checked, otherwise the previous
                    ' value stays; characters 6-11 form a 24-bit unsigned value, e.g. "00000A"
                    ' gives 10.
                    FormDataToBeDisplayed.FriendClass_ulFSP001_ModuleStatus = CULng("&H" & Mid(sDataToBeDecoded, 6, 6))
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                ' FSP4, ModuleInterlocks
                bMirroredBitField = CShort(Val("&h" & Mid(sDataToBeDecoded, 8, 2)))
                ' Pending flags come from the byte in characters 8-9 and memorized flags from the
                ' byte in characters 6-7, with bit n feeding interlock n for n = 0 to 4 and bits
                ' 5-7 ignored; e.g. "13" (binary 10011) sets NotPending for interlocks 0, 1 and 4.
                FormDataToBeDisplayed.FriendClass_strctInterlockData(0).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 8, 2)), 0)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(1).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 8, 2)), 1)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(2).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 8, 2)), 2)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(3).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 8, 2)), 3)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(4).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 8, 2)), 4)

                FormDataToBeDisplayed.FriendClass_strctInterlockData(0).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 2)), 0)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(1).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 2)), 1)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(2).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 2)), 2)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(3).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 2)), 3)
                FormDataToBeDisplayed.FriendClass_strctInterlockData(4).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 2)), 4)

            ' The serial number is kept as the raw eight characters 10-17, without parsing.
            Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                ' FSP9 module serial number
                FormDataToBeDisplayed.sModuleSerialNumber = Mid(sDataToBeDecoded, 10, 8)

            ' The same five interlocks as FSP004 are stored through the interlock list control,
            ' walking bit index 4 down to 0. Memorized bits come from the single hex nibble at
            ' iByteStringPosition and pending bits from the nibble two characters later, which
            ' matches the byte layout used by FSP004.
            Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                '   bShuntOK    =   Bit number: 6 + 0
                '   bILKOK      =   Bit number: 6 + 4
                ' bit counter = iLoopCounter
                ' string position = iByteStringPosition
                ' interlock index = iLastStringPosition
                iLoopCounter = 1
                ' Trace: pass 1 (index 4) drops the counter to 0 and reads bit 0 of characters 6
                ' and 8; pass 2 (index 3) resets the counter to 3 and moves to characters 7 and 9;
                ' passes 3 to 5 read bits 2, 1 and 0 there, and the loop ends after index 0.
                iByteStringPosition = 6
                iLastStringPosition = 4
                Do
                    ' Index 3 is where reading moves from the nibble holding interlock 4 to the
                    ' nibble holding interlocks 3 to 0, so the bit counter restarts at 3 and the
                    ' character position advances by one.
                    If iLastStringPosition = 7 Or iLastStringPosition = 3 Then
                        iLoopCounter = 3
                        iByteStringPosition += 1
                    Else
                        iLoopCounter -= 1
                    End If

                    ' For each index the bit index is set first, then the read call, then both
                    ' capture flags, then the copy call, so the flags are assigned between the
                    ' read and the copy for the same index.
                    FormDataToBeDisplayed.InterlocklistControl.piInterlockBitIndex = iLastStringPosition
                    FormDataToBeDisplayed.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                    ' Both flags are inverted, so a clear bit means captured; e.g. nibble "E"
                    ' (1110) with counter 0 gives True.
                    FormDataToBeDisplayed.InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, iByteStringPosition, 1)), iLoopCounter)
                    FormDataToBeDisplayed.InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, iByteStringPosition + 2, 1)), iLoopCounter)

                    FormDataToBeDisplayed.InterlocklistControl.CopyInterlockIntoInterlockList()
                    iLastStringPosition -= 1

                Loop Until iLastStringPosition < 0

            ' Appending "00" multiplies the 24-bit field by 256, which places it in the top three
            ' bytes of a 32-bit integer before the scaling helper converts it; "000100" becomes
            ' &H00010000 = 65536. FSP073, 075, 076 and 077 use the same pattern.
            Case mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")
                ' FSP30 Setvalue
                FormDataToBeDisplayed.FriendClass_strctTemperaturControlPIController.dTCPICReadBackSetValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

            ' This FSP is matched but not decoded, and it still falls through to the logger
            ' refresh.
            Case mod_Convert_FSPStringIntoInteger("FSP044_FSP_Image_Status")
                ' NOTHING LIKE ModuleID, Version, Interlock

            Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                ' FSP 50 Supply Monitor Voltages

                ' - 2.75V Positive Powersupply
                ' - 12.0V Negative Powersupply
                ' - 12.0V Positive Powersupply
                ' - 5.00V Positive Powersupply
                ' - 5.00V Positive Powersupply
                ' - 3.30V Positive Powersupply
                ' - 2.50V Positive Powersupply
                ' - 1.20V Positive Powersupply
                FormDataToBeDisplayed.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                ' Together with the line above, eight 4-character fields at characters 6, 10, 14
                ' and so on up to 34 are scaled by 0.00030517578125, and the two 12 V rails are
                ' also multiplied by 11; e.g. "0FA0" = 4000 gives 1.220703125, or 13.427734375 on
                ' a 12 V rail.
                FormDataToBeDisplayed.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 11.0
                FormDataToBeDisplayed.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 11.0
                FormDataToBeDisplayed.FriendClass_dModuleAnalogPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125
                FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125

            ' The four fields are stored in reverse order: characters 18-21 give positive direct,
            ' 14-17 positive filtered, 10-13 negative direct and 6-9 negative filtered. Each raw
            ' count is multiplied by 0.000335693359375, e.g. "1000" = 4096 gives 1.375.
            Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")

                ' FSP51 4 tow complement values
                ' Threshold of analog Interlock (filtered, direct)
                ' Threshold of analog Interlock (filtered, direct)
                ' Threshold of analog Interlock (filtered, direct)
                ' Threshold of analog Interlock (filtered, direct)
                FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkPosDirect = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkPosFilter = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkNegDirect = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkNegFilter = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375

            ' Uses the same field order and factor as FSP051 but writes the measured-input fields
            ' instead of the thresholds.
            Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")

                ' FSP52 4 tow complement values

                ' Analog INTLK Voltage 'positive direct '
                ' Analog INTLK Voltage 'positive filtered '
                ' Analog INTLK Voltage 'negative direct '
                ' Analog INTLK Voltage 'negative filtered '

                FormDataToBeDisplayed.FriendClass_cInputAnIntlkPosDirect = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                FormDataToBeDisplayed.FriendClass_dInputAnIntlkPosFilter = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                FormDataToBeDisplayed.FriendClass_dInputAnIntlkNegDirect = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                FormDataToBeDisplayed.FriendClass_dInputAnIntlkNegFilter = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375

            ' The first three temperatures are single bytes taken unscaled, e.g. "19" gives 25,
            ' and characters 14-15 are not read. The ADC temperature uses characters 16-19 scaled
            ' by 0.007781982421875, e.g. "0C80" = 3200 gives 24.90234375.
            Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")

                ' FSP53 4 Temperature values Tiva ADC and ADC


                FormDataToBeDisplayed.FriendClass_dEnvironmentTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                FormDataToBeDisplayed.FriendClass_dDigitalRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                FormDataToBeDisplayed.FriendClass_dAnalogRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))
                FormDataToBeDisplayed.FriendClass_dADCTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 16, 4)) * 0.007781982421875
                ' Reads back the form field set on the line above, so it must stay after that
                ' assignment; 24.90234375 / 23.1818… gives about 1.0742.
                FormDataToBeDisplayed.FriendClass_strctTemperaturControlPIController.dTCPICReadBackActValue = FormDataToBeDisplayed.FriendClass_dADCTemperatureValue / 23.181818181818183

            ' FSP060 to FSP062 are matched here but not decoded.
            Case mod_Convert_FSPStringIntoInteger("FSP060_ADCConfiguration")

            Case mod_Convert_FSPStringIntoInteger("FSP061_ADCCalibrationGAIN")

            Case mod_Convert_FSPStringIntoInteger("FSP062_ADCCalibrationOFFSET")

            Case mod_Convert_FSPStringIntoInteger("FSP063_ADCFAVResult")

                ' FSP FAV Result
                ' Main ADC Value and convert value into Volt
                iADCValue = mod_Convert_HexStringToInteger(sDataToBeDecoded, 6, 6)
                ' Characters 6-11 are converted by mod_Convert_HexStringToInteger and then scaled,
                ' so a count of 1,000,000 gives about 0.005122 V.
                FormDataToBeDisplayed.FriendClass_dMainADCValue = iADCValue * 5.122274160385132E-09

            ' The upper and lower output limits come from characters 6-11 and 12-17, using the
            ' 24-to-32-bit shift and scaling described for FSP030.
            Case mod_Convert_FSPStringIntoInteger("FSP073_Controller_Limits")

                ' FSP73, Controller Limits
                FormDataToBeDisplayed.PiControllerControl.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                FormDataToBeDisplayed.PiControllerControl.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


            ' Character 7 is one nibble whose bits 2, 1 and 0 set three switches. The gains follow
            ' as 8-character fields at positions 8, 16 and 24, each divided by 2^20, so "00100000"
            ' reads as 1.0.
            Case mod_Convert_FSPStringIntoInteger("FSP074_Controller_PI_Settings")

                ' FSP74, Controller PI Settings
                FormDataToBeDisplayed.PiControllerControl.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                FormDataToBeDisplayed.PiControllerControl.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                FormDataToBeDisplayed.PiControllerControl.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                dSetValueConverted = 100000.0 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 2 ^ 20)
                If (dSetValueConverted < 0.0) Then
                    dSetValueConverted = 0.0
                End If
                FormDataToBeDisplayed.PiControllerControl.pdIValue = dSetValueConverted

                FormDataToBeDisplayed.PiControllerControl.pdP2Value = Val("&H" & Mid(sDataToBeDecoded, 16, 8)) / 2 ^ 20

                FormDataToBeDisplayed.PiControllerControl.pdP1Value = Val("&H" & Mid(sDataToBeDecoded, 24, 8)) / 2 ^ 20

            ' The off and on thresholds come from characters 6-11 and 12-17, with the same shift
            ' and scaling as FSP030.
            Case mod_Convert_FSPStringIntoInteger("FSP075_Controller_I_Part_ComparatorLimits")

                ' FSP75, Controller I Part Limit
                FormDataToBeDisplayed.PiControllerControl.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                FormDataToBeDisplayed.PiControllerControl.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

            ' A single deviation field in characters 6-11 is shifted and scaled like FSP030.
            Case mod_Convert_FSPStringIntoInteger("FSP076_Controller_SetValueDeviation")
                ' FSP76, Controller Deviation
                FormDataToBeDisplayed.FriendClass_strctTemperaturControlPIController.dTCPICReadbackDifference = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

            Case mod_Convert_FSPStringIntoInteger("FSP077_Controller_PI_Output")

                ' FSP77, Controller Output
                FormDataToBeDisplayed.FriendClass_strctTemperaturControlPIController.dTCPICPPartOutValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                FormDataToBeDisplayed.FriendClass_strctTemperaturControlPIController.dTCPICIPartOutValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                FormDataToBeDisplayed.FriendClass_strctTemperaturControlPIController.dTCPICPIPartOutValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))

        End Select


        ' !!!! Data Logger !!!!
        For iDataLoggerIndex = 1 To 20
            ' Slots 1 to 20 of the shared logger table are scanned, and a slot is refreshed when
            ' it is in use and this form's Name contains the slot's owner string. And does not
            ' short-circuit, so the Contains test also runs for unused slots.
            If mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).bDLChannelInUse And FormDataToBeDisplayed.Name.Contains(mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelInUseByThisForm) Then
                ' iDataLoggerIndex has the same value like the mod_variables.FriendGlobal_strctDataLogger,
                ' en sCurrentChannelName
                ' so a channel is active and his channel name is
                ' in a list box saved

                Select Case mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLCurrentChannelName
                    ' Channel names are matched as exact strings, and a name not listed leaves the
                    ' slot's value, unit and format unchanged. Each branch copies the form field
                    ' as it was last decoded, not necessarily from this frame, and sets the unit
                    ' and display format.
                    Case "+1,2V Supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos1_2V
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "+2,5V Supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos2_5V
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "+3,3V Supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos3_3V
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "+5,0V Supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dModuleDigitalPowerPos5_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "+12,0V Supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dModuleAnalogPowerPos12_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "-12,0V Supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dModuleAnalogPowerNeg12_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "+2,75 Supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dModuleAnalogPowerPos2_75V
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    ' Temperature channels use format "0", so the logger shows whole degrees; the
                    ' four temperature values come from the FSP053 decode.
                    Case "Temperature Envirement"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dEnvironmentTemperatureValue
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "°C"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0"

                    Case "Temperature FPGA"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dDigitalRegulatorTemperatureValue
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "°C"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0"

                    Case "Temperature Regulator"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dAnalogRegulatorTemperatureValue
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "°C"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0"

                    Case "Temperature ADC Frontend"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dADCTemperatureValue
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "°C"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0"

                    ' The value comes from the FSP063 decode and is shown with six decimal places.
                    Case "Main 18Bit ADC"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dMainADCValue
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000000"

                    ' The four "Int." input channels read the FSP052 fields, and the four "Int.
                    ' Thresh." channels below read the FSP051 fields.
                    Case "Int. Pos Direct Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_cInputAnIntlkPosDirect
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "Int. Pos Filter Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dInputAnIntlkPosFilter
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "Int. Neg Direct Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dInputAnIntlkNegDirect
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "Int. Neg Filter Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dInputAnIntlkNegFilter
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "Int. Thresh. Pos Direct Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkPosDirect
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "Int. Thresh. Pos Filter Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkPosFilter
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "Int. Thresh. Neg Direct Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkNegDirect
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                    Case "Int. Thresh. Neg Filter Value"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).dDLCurrentChannelValue = FormDataToBeDisplayed.FriendClass_dThresholdAnIntlkNegFilter
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerIndex).sDLChannelValueFormat = "0.000"

                End Select
            End If
        Next


    End Sub

End Module
End Namespace
