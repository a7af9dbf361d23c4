Imports ACU_Controls.InterlockControl
Imports System.Threading.Thread
Imports System.IO.Ports
Imports mod_Constants.ProjectWideConstants
Imports mod_Functions
Imports mod_Functions.ProjectWideFunctions


Namespace Power_Config_Advanced
Partial Class frm_ADCII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    '------------------------------------------------------------------------------------------
    '                 MyUSIDataEventArgs Event
    '******************************************************************************************
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        Dim lFSPNr As Integer
        Dim lTempRegister As ULong

        ' The response event carries replies for every module, so anything not from this form's
        ' USI and module number is dropped before it can overwrite the displays.
        If Not ((e.iUSINr = strctModulePosition.iUSINr) And (e.iModuleNr = strctModulePosition.iModuleNr)) Then
            Exit Sub
        End If

        lFSPNr = e.iFSP

        If lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus") Then

            '***display module status functionality***************************************************************
            '******************************************************************************************************
            If chk_EnvironmentLiveView.Checked Then
                ' The whole data string is read as one unsigned hex number. A non-hex character
                ' raises a FormatException, and no Try block here catches it, so it leaves this
                ' handler.
                lTempRegister = Convert.ToUInt64(e.sData, 16)
                ' one Word = 2 Bytes = 4 Chars; 1 Char = 4 Bits; 1 Bit = one status information
                If mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, 8) Then
                    'Highspeed mode
                    lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                Else
                    'Standard mode
                    lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    lbl_USIInHighspeed.Text = "USI in Standard mode"
                End If
                ' Each status bit is set for the good state, so a cleared bit turns its label
                ' coral. Bits 0 to 5 and 8 are shown, and bits 6 and 7 are not.
                If mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, 5) Then
                    'interlockcontrol OK
                    lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    lbl_Interlocks.Text = "Tripline OK"
                Else
                    'interlockcontrol tripped
                    lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    lbl_Interlocks.Text = "Tripline tripped"
                End If
                If mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, 4) Then
                    'NO Errors
                    lbl_Errors.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    lbl_Errors.Text = "No Errors"
                Else
                    'with errors
                    lbl_Errors.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    lbl_Errors.Text = "Errors"
                End If
                If mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, 3) Then
                    'no warnings
                    lbl_Warnings.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    lbl_Warnings.Text = "No Warnings"
                Else
                    'with warnings
                    lbl_Warnings.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    lbl_Warnings.Text = "warnings"
                End If
                If mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, 2) Then
                    'module ready
                    lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    lbl_ModuleReady.Text = "Module Ready"
                Else
                    'module NOT ready
                    lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    lbl_ModuleReady.Text = "Module not Ready"
                End If
                If mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, 1) Then
                    'checksum OK
                    lbl_CheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    lbl_CheckSum.Text = "Checksum OK"
                Else
                    'checksum failed
                    lbl_CheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    lbl_CheckSum.Text = "Checksum failed"
                End If
                If mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, 0) Then
                    'parameters loaded
                    lbl_Parameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    lbl_Parameters.Text = "Parameters loaded"
                Else
                    'parameters NOT loaded
                    lbl_Parameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    lbl_Parameters.Text = "Parameters NOT loaded"
                End If
            End If

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks") Then

            '***write the pending and memorized state of every interlock into the interlock list******************
            '******************************************************************************************************
            Dim iTempRegisterMemorized As ULong
            ' The first byte goes to lTempRegister and the second to iTempRegisterMemorized. A
            ' data string shorter than four chars makes Substring throw.
            lTempRegister = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
            iTempRegisterMemorized = Convert.ToUInt64(e.sData.Substring(2, 2), 16)

            ' Bits 0 to 4 of each byte map to interlock list indices 0 to 4, and higher bits are
            ' not used.
            For i = 0 To 4
                InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i,
                        Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(iTempRegisterMemorized, i)),
                        Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, i)))
            Next

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber") Then

            '***get access to the serialnumber************************************************************************
            '******************************************************************************************************
            lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n") Then

            '***the interlock mask has to be read out through a special function statement*****************************
            '******************************************************************************************************
            Dim iTempRegisterMemorized As ULong
            lTempRegister = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
            iTempRegisterMemorized = Convert.ToUInt64(e.sData.Substring(2, 2), 16)
            ' For each bit index the entry is first read into the control, then its two capture
            ' flags are set, then it is written back. Moving the read after the flag assignments
            ' would make it overwrite them.
            For i = 4 To 0 Step -1
                InterlocklistControl.piInterlockBitIndex = i                                                          'give bitindex
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                ' The capture flags are the inverse of the register bits, so a set bit leaves that
                ' flag off.
                InterlocklistControl.pbCaptureMemorizedInterlock = Not (mod_Functions_CheckIfSpecificBitIsSet(lTempRegister, i))                     'capture memorized interlock
                InterlocklistControl.pbCapturePendingInterlock = Not (mod_Functions_CheckIfSpecificBitIsSet(iTempRegisterMemorized, i))              'capture pending interlock          
                Call InterlocklistControl.CopyInterlockIntoInterlockList()                                            'write data back into interlocklist
            Next

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A") Then

            '***reflects the analog read back set value**************************************************************
            '******************************************************************************************************
            strctTemperaturControlPIController.dTCPICReadBackSetValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
            ' The set value is always stored in volts. Only the label depends on the live view
            ' check box. Multiplying by 255/11 (23.1818…) turns volts into °C, so 1.1 V shows as
            ' 25.5°C.
            If chk_TemperaturesLiveView.Checked Then lbl_TempControl_SetValue.Text = (strctTemperaturControlPIController.dTCPICReadBackSetValue * 23.181818181818183).ToString("0.0") & "°C"


        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring") Then

            '***get the internal analog power supplies***************************************************************
            '******************************************************************************************************
            'divide the analog power supply +2.75V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments)
            dModuleAnalogPowerPos2_75V = (Convert.ToInt16((e.sData.Substring(0, 4)), 16)) * 0.00030517578125
            'divide the analog power supply -12.0V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments) - 1V correlal to 1/11 of the resulting value 
            dModuleAnalogPowerNeg12_0V = (Convert.ToInt16((e.sData.Substring(4, 4)), 16)) * 0.00030517578125 * 11
            'divide the analog power supply +12.0V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments) - 1V correlal to 1/11 of the resulting value
            dModuleAnalogPowerPos12_0V = (Convert.ToInt16((e.sData.Substring(8, 4)), 16)) * 0.00030517578125 * 11
            'divide the analog power supply +5.0V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments)
            dModuleAnalogPowerPos5_0V = (Convert.ToInt16((e.sData.Substring(12, 4)), 16)) * 0.00030517578125
            'divide the digital power supply +5.0V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments)
            dModuleDigitalPowerPos5_0V = (Convert.ToInt16((e.sData.Substring(16, 4)), 16)) * 0.00030517578125
            'divide the digital power supply +3.3V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments)
            dModuleDigitalPowerPos3_3V = (Convert.ToInt16((e.sData.Substring(20, 4)), 16)) * 0.00030517578125
            'divide the digital power supply +2.5V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments)
            dModuleDigitalPowerPos2_5V = (Convert.ToInt16((e.sData.Substring(24, 4)), 16)) * 0.00030517578125
            'divide the digital power supply +1.2V into Volts by using 16bit scaling (+/- 10Volts are represented with +/-32768 increments)
            dModuleDigitalPowerPos1_2V = (Convert.ToInt16((e.sData.Substring(28, 4)), 16)) * 0.00030517578125

            'display the power supply values
            If chk_EnvironmentLiveView.Checked Then
                ' The argument order is value, max, min, out-of-range colour, in-range colour. The
                ' 5 V rails use fixed limits of 4.8 V to 5.2 V and the 1.2 V rail a fixed minimum
                ' of 1.0 V. The others use the shared limit constants.
                lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                'check if measured value is in tolerance
                lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ModuleAnalogPowerNeg12_0V_Value.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                'check if measured value is in tolerance
                lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ModuleAnalogPowerPos12_0V_Value.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                'check if measured value is in tolerance
                lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") & "V"
                'check if measured value is in tolerance (4.8V to 5.2V)
                lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, cdMaxModuleAnalogPowerPos5_0V, cdMinModuleAnalogPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                'check if measured value is in tolerance (4.8V to 5.2V)
                lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                'check if measured value is in tolerance
                lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                'check if measured value is in tolerance
                lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                'check if measured value is in tolerance
                lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
            End If

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP051_PotiValues") Then

            '***get the potivalues of the Interlock-thresholds;
            ' values are shown automatically
            '******************************************************************************************************
            dThresholdAnIntlkNegFilter = Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375
            dThresholdAnIntlkNegDirect = Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375
            dThresholdAnIntlkPosFilter = Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375
            dThresholdAnIntlkPosDirect = Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375

            ' The threshold values are stored on every response. Only the labels depend on the
            ' environment live view.
            If chk_EnvironmentLiveView.Checked Then
                mod_Functions_FormatAndColorLabel(lbl_ThresholdNegFiltered, dThresholdAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                mod_Functions_FormatAndColorLabel(lbl_ThresholdNegUnfiltered, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                mod_Functions_FormatAndColorLabel(lbl_ThresholdPosFiltered, dThresholdAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                mod_Functions_FormatAndColorLabel(lbl_ThresholdPosUnfiltered, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
            End If

            'if liveview is checked also the comparator actual values are displayed next to their respective interlocks
            If InterlocklistControl.pbchk_LiveView_Checked Then
                ' List rows 0 to 3 take the four values in the same order as the four data fields.
                ' The list is refreshed once, after all four writes.
                InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(0, dThresholdAnIntlkNegFilter)
                InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(1, dThresholdAnIntlkNegDirect)
                InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(2, dThresholdAnIntlkPosFilter)
                InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(3, dThresholdAnIntlkPosDirect)
                Call InterlocklistControl.RefreshInterlockList()
            End If

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues") Then

            '***get the analog values of the comparators******************************************************************
            '******************************************************************************************************
            dInputAnIntlkNegFilter = Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375
            dInputAnIntlkNegDirect = Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375
            dInputAnIntlkPosFilter = Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375
            dInputAnIntlkPosDirect = Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375


            If chk_EnvironmentLiveView.Checked Then
                'all four analog interlock values are displayed
                mod_Functions_FormatAndColorLabel(lbl_InputValueNegFiltered, dInputAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                mod_Functions_FormatAndColorLabel(lbl_InputValueNegUnfiltered, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                mod_Functions_FormatAndColorLabel(lbl_InputValuePosFiltered, dInputAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                mod_Functions_FormatAndColorLabel(lbl_InputVoltagePosUnfiltered, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
            End If

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures") Then

            '***get the temperatures of the module and show them. All or some of the temps are used for the temperature controller
            '******************************************************************************************************
            dEnvironmentTemperatureValue = Convert.ToInt16(e.sData.Substring(2, 2), 16)                 'environment temperature
            dDigitalRegulatorTemperatureValue = Convert.ToInt16(e.sData.Substring(4, 2), 16)            'digital regulator temperature
            dAnalogRegulatorTemperatureValue = Convert.ToInt16(e.sData.Substring(6, 2), 16)             'analog regulator temperature
            ' The four-char field is signed and scaled by 255/32768. For example, 0x1000 (4096)
            ' gives 31.875°C.
            dADCTemperatureValue = Convert.ToInt16(e.sData.Substring(10, 4), 16) * 0.007781982421875       'ADC temperature (4 digit value scaled by 255/32768)

            'environment, digital regulator, analog regualtor and ADC temp values
            If chk_EnvironmentLiveView.Checked Then
                'show temperatures
                lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                'check if measured value is in tolerance (10°C to 50°C)
                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                'check if measured value is in tolerance (10°C to 50°C)
                lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                'check if measured value is in tolerance (10°C to 50°C)
                lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                lbl_ADCTemperatureValue.Text = dADCTemperatureValue.ToString("00") & "°C"
                'check if measured value is in tolerance (10°C to 50°C)
                lbl_ADCTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dADCTemperatureValue, cdMaxADCTemperatureValue, cdMinADCTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
            End If

            'if the Temperaturecontroller-tab is active and live view is active the temperature value is shown on the slider
            If chk_TemperaturesLiveView.Checked Then
                ' The actual value is kept in volts by dividing the ADC temperature by 255/11, and
                ' it is multiplied back for display. For example, 25.5°C is stored as 1.1 V. It is
                ' only refreshed while the temperatures live view is checked, so the graph samples
                ' reuse the last stored value otherwise.
                strctTemperaturControlPIController.dTCPICReadBackActValue = dADCTemperatureValue / 23.181818181818183
                lbl_TempControl_ActValue.Text = (strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183).ToString("0.0") & "°C"
            End If

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP063_ADCFAVResult") Then

            '***get the adc-value at the heater input
            '******************************************************************************************************
            Dim lADCTempValue As Integer
            ' Six hex chars from index 0 are decoded by the shared helper before scaling.
            lADCTempValue = mod_Convert.mod_Convert_HexStringToIntegerADV(e.sData, 0, 6)
            dMainADCValue = lADCTempValue * 5.122274160385132E-09
            If chk_EnvironmentLiveView.Checked Then
                'show heaterinput value
                mod_Functions_FormatAndColorLabel(lbl_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
            End If

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits") Then

            'set max value of temp setvalue and min value of temp setvalue (from FSP "Controller1_Limits")
            ''++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            PiControllerControl.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
            ' The min limit is the second 24-bit field, chars 6 to 11, and is widened the same way
            ' as the max.
            PiControllerControl.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings") Then

            'set the PI settings for LLRF Controller1 (from FSP "Controller1_PI_Settings")
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim lTempRegister1_byte As ULong

            'disable I-Part Sw
            lTempRegister1_byte = Convert.ToUInt64((e.sData.Substring(1, 1)), 16)
            PiControllerControl.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lTempRegister1_byte, 1)

            'bit0 = slow I-controller active
            PiControllerControl.pbIControllerSlowActive = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(lTempRegister1_byte, 0))

            '20 bits - +/-(1Mio=10 / 1 = 0.00001) 
            Dim ldIValue As Double
            ' The same 8-char field is read at two scales depending on the slow flag. The divisor
            ' 1048576 is 2^20, so 0x00100000 gives 1.0, which becomes 10 in slow mode and 100000
            ' otherwise. The flag must be read first, on the line above.
            If PiControllerControl.pbIControllerSlowActive Then
                ' Eight chars are parsed as a signed Int32, so 0x80000000 and above give a
                ' negative value.
                ldIValue = (10 * (Convert.ToDouble(Convert.ToInt32((e.sData.Substring(2, 8)), 16) / 1048576)))
            Else
                ldIValue = (100000 * (Convert.ToDouble(Convert.ToInt32((e.sData.Substring(2, 8)), 16) / 1048576)))
            End If
            If ldIValue < 0 Then ldIValue = 0
            PiControllerControl.pdIValue = ldIValue

            'PI.P1
            PiControllerControl.pdP1Value = (Convert.ToDouble(Convert.ToInt32((e.sData.Substring(18, 8)), 16) / 1048576))

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits") Then

            'set the ComparatorThresholds for the I-Part disable for LLRF Controller1 (from FSP "CControllerIPart_ComparatorTresh")
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            PiControllerControl.pdIPartDisableComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
            PiControllerControl.pdIPartDisableComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP076_Controller_SetValueDeviation") Then

            'set the deviation between temperature set- and readback value for Temperature control-PI-Controller and 
            'write it in the liveview labels for the temp-controller (from FSP "Controller_SetValueDeviation")
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            strctTemperaturControlPIController.dTCPICReadbackDifference = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
            ' These labels are updated on every response, whatever the live view check boxes say.
            ' The °C label uses the same 255/11 factor as the set and actual values.
            mod_Functions_FormatAndColorLabel(lbl_TempControlDifferenceInC, strctTemperaturControlPIController.dTCPICReadbackDifference * 23.181818181818183, Color.Black, Color.Blue, "0.0", "°C")
            mod_Functions_FormatAndColorLabel(lbl_TempControlDifferenceInV, strctTemperaturControlPIController.dTCPICReadbackDifference, Color.Black, Color.Blue, "0.00", "V")

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP077_Controller_PI_Output") Then

            'Indicators of the PI Controller output
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            strctTemperaturControlPIController.dTCPICPPartOutValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
            strctTemperaturControlPIController.dTCPICIPartOutValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
            strctTemperaturControlPIController.dTCPICPIPartOutValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))

            mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_P_Part, strctTemperaturControlPIController.dTCPICPPartOutValue, Color.Black, Color.Blue, "0.00", "V")
            mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_I_Part, strctTemperaturControlPIController.dTCPICIPartOutValue, Color.Black, Color.Blue, "0.00", "V")
            mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_PI_Part, strctTemperaturControlPIController.dTCPICPIPartOutValue, Color.Black, Color.Blue, "0.00", "V")

            'set iTemperatureGraph and lTemperatureControllerValues* strct
            If iTemperatureGraphCounter >= lTemperatureControllerValuesMax Then
                lTemperatureControllerValuesMax += 100
                ReDim Preserve strctTemperatureControllerValues(Convert.ToInt32(lTemperatureControllerValuesMax))
                iTemperatureGraphCounter += 1
            Else
                iTemperatureGraphCounter += 1
            End If
            strctTemperatureControllerValues(iTemperatureGraphCounter).dTemperature = strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183
            strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerP = strctTemperaturControlPIController.dTCPICPPartOutValue
            strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerI = strctTemperaturControlPIController.dTCPICIPartOutValue
            strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerPI = strctTemperaturControlPIController.dTCPICPIPartOutValue
            ' The graph is rebuilt on every PI output response, so each reply costs a full redraw.
            GenerateGraph()

        ElseIf lFSPNr = mod_Convert.mod_Convert_FSPStringIntoInteger("FSP078_USI2RAM") Then

            '***send the USI2RAM values*******************************************************************************
            '******************************************************************************************************
            UserControl_USI2RAM_Bridge.dgv_AddValuesToDGV(e.sData)

        End If

        'check if we want to log the device ReadBackValues
        DataLogger_Fill()

    End Sub


End Class
End Namespace
