' Handles the reply events for FSP parameter reads and turns each reply into display updates. A
' reply is used only when its USI number and module number match strctModulePosition. Its FSP
' number then picks a case that cuts the hexadecimal payload e.sData at fixed character offsets,
' scales each piece into volts, degrees or bit flags, and writes text and back colors to the
' form's labels. Most cases act only while one of three live-view checkboxes is ticked, but the
' serial number, the FSP051 thresholds and the FSP090 interlock list are handled regardless.
' Several decoded values are also kept in form fields such as dMainADCValue and
' dThresholdAnIntlkPosDirect, so they outlast the handler call.
Imports NationalInstruments
Imports NationalInstruments.DAQmx

Imports System.Collections.Generic
Imports System.Threading
Imports System.Drawing.Color
Imports System.Math

Imports ACU_Controls.ACU_Controls

Imports ZedGraph
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports iTextSharp.text.html

Imports System.Drawing.Imaging

Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    ''' <summary>
    ''' Bit positions of the FSP001_ModuleStatus word, the same bits the 7.4 form reads by number.
    ''' </summary>
    Private Enum uCinABMOD_StatusBits
        ''' <summary>
        ''' Each member is a bit index into the word parsed in the FSP001 case, passed unchanged as
        ''' the bit argument of mod_Functions_CheckIfSpecificBitIsSet. Indices 0, 2 to 4 and 12 to
        ''' 19 have no member, so those bits are never shown.
        ''' </summary>
        ParamcheckSum = 1
        ''' <summary>
        ''' A set bit turns lbl_Interlocks green with "No Interlock", and a clear bit turns it coral
        ''' with "Interlock/s". For this bit, set means the good state.
        ''' </summary>
        Interlocks = 5
        USI_Input_Highspeed = 6
        CmpSetValStatus = 7
        CmpActValStatus = 8
        FiringSignalStatus = 9
        OutputEnable = 10
        CmpExtActValStatus = 11
        ControllerEnabled = 20
        ZFC_Tripline = 21
        ''' <summary>
        ''' A set bit shows "Main PC Off" in green, and a clear bit shows "Main PC On or Rst" in
        ''' coral.
        ''' </summary>
        MainPCStatus = 22
    End Enum

    ''' <summary>
    ''' Event handler for every FSP read reply. It returns nothing and acts only through labels,
    ''' form fields and InterlocklistControl. Select Case evaluates its Case expressions in order,
    ''' calling mod_Convert_FSPStringIntoInteger once for each case it tries until one matches. An
    ''' FSP number that matches no case is ignored, and an exception from parsing a malformed
    ''' payload leaves the handler, because there is no Try block.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        'Wird für jeden Prozessor dieses Frames aufgerufen, sofern der hier definierte 
        'Prozessor der Sender ist
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")        'FSP folgt der Dokumentation
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The whole payload is parsed as one unsigned hex number, so it may have
                        ' at most 16 hex digits; e.g. "00100020" gives 1048608. A non-hex
                        ' character raises FormatException, and more than 16 digits raise
                        ' OverflowException.
                        Dim iInterlockBitSet As ULong = Convert.ToUInt64(e.sData, 16)

                        ' This label and the multi-load label below come from the chk_MainPC_IPM
                        ' checkbox and the bMultiLoadMainPC field, not from the status word. They
                        ' are repainted on each status reply but change only when that local state
                        ' changes.
                        If chk_MainPC_IPM.Checked = True Then
                            lbl_ZFC_IPM_MainPC.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFC_IPM_MainPC.Text = "IPM Main PC"
                        Else
                            lbl_ZFC_IPM_MainPC.BackColor = ProjectWideConstants.cColorBackGray
                            lbl_ZFC_IPM_MainPC.Text = "---"
                        End If

                        If bMultiLoadMainPC = True Then
                            lbl_ZFC_MultiLoadSwitch.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFC_MultiLoadSwitch.Text = "Multi Load Main PC"
                        Else
                            lbl_ZFC_MultiLoadSwitch.BackColor = ProjectWideConstants.cColorBackGray
                            lbl_ZFC_MultiLoadSwitch.Text = "Single Load Main PC"
                        End If

                        ' From here on, each named status bit drives one label: set gives light
                        ' green, clear gives light coral, each with its own pair of texts. The
                        ' branch depends on the bit alone, so the label order does not matter.
                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.MainPCStatus) = True Then
                            lbl_MainPC_Status.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_MainPC_Status.Text = "Main PC Off"
                        Else
                            lbl_MainPC_Status.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_MainPC_Status.Text = "Main PC On or Rst"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.ZFC_Tripline) = True Then
                            lbl_ZFC_Tripline.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFC_Tripline.Text = "ZFC_Tripline OK"
                        Else
                            lbl_ZFC_Tripline.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ZFC_Tripline.Text = "ZFC_Tripline KO"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.ControllerEnabled) = True Then
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller Enabled"
                        Else
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller Disabled"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.OutputEnable) = True Then
                            lbl_OutputEnable.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_OutputEnable.Text = "OutputEnable High"
                        Else
                            lbl_OutputEnable.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_OutputEnable.Text = "OutputEnable Low"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.FiringSignalStatus) = True Then
                            lbl_ThyristorFiringSignal.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal High"
                        Else
                            lbl_ThyristorFiringSignal.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal Low"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.CmpActValStatus) = True Then
                            lbl_ZFCCmdGenIn_2_ActVal.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFCCmdGenIn_2_ActVal.Text = "ActValue comp out High"
                        Else
                            lbl_ZFCCmdGenIn_2_ActVal.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ZFCCmdGenIn_2_ActVal.Text = "ActValue comp out Low"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.CmpSetValStatus) = True Then
                            lbl_ZFCCmdGenIn_1_SetVal.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFCCmdGenIn_1_SetVal.Text = "SetValue comp out High"
                        Else
                            lbl_ZFCCmdGenIn_1_SetVal.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ZFCCmdGenIn_1_SetVal.Text = "SetValue comp out Low"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.CmpExtActValStatus) = True Then
                            lbl_ZFCCmdGenIn_3_ExtActVal.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFCCmdGenIn_3_ExtActVal.Text = "Ext ActValue comp out High"
                        Else
                            lbl_ZFCCmdGenIn_3_ExtActVal.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ZFCCmdGenIn_3_ExtActVal.Text = "Ext ActValue comp out Low"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.USI_Input_Highspeed) = True Then
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI HS"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI not HS"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.Interlocks) = True Then
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Interlocks.Text = "No Interlock"
                        Else
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Interlocks.Text = "Interlock/s"
                        End If

                        ' A set checksum bit shows "Param ChekSum OK" in green, and a clear bit
                        ' shows "KO" in coral.
                        If mod_Functions_CheckIfSpecificBitIsSet(iInterlockBitSet, uCinABMOD_StatusBits.ParamcheckSum) = True Then
                            lbl_ParamCheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ParamCheckSum.Text = "Param ChekSum OK"
                        Else
                            lbl_ParamCheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ParamCheckSum.Text = "Param ChekSum KO"
                        End If
                    End If

                ' An empty Case still ends the Select, so an FSP004 reply is taken here and
                ' changes nothing on the form.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")    'siehe case FSP001

                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")  'FSP folgt der Dokumentation
                    ' Characters 4 to 11 of the payload are shown as text without conversion, and
                    ' the first four characters are skipped. This runs even with live view off. A
                    ' payload shorter than 12 characters throws ArgumentOutOfRangeException.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
                Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' mod_Convert_HexStringToIntegerADV turns the first six characters into an
                        ' integer, which is scaled by 11/2^31; e.g. a result of 1073741824 (2^30)
                        ' gives 5.5 V. FSP063 uses the same formula, field and label, so whichever
                        ' of the two replies arrives last is what the label shows.
                        dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * (11 / 2147483648.0)
                        mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                ' Eight 4-digit hex fields sit at offsets 0, 4, …, 28, so the payload needs at
                ' least 32 characters. Convert.ToInt16 with base 16 reads each field as a signed
                ' 16-bit count, so "8000" and above are negative. Each count is multiplied by
                ' 0.00030517578125 (10/32768); e.g. "2000" = 8192 gives 2.5 V. Only the -15 V and
                ' +15 V channels are also multiplied by 11, so "1000" = 4096 gives 1.25 × 11 =
                ' 13.75 V there.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    If chk_EnvironmentLiveView.Checked = True Then
                        'ZFC A Analog 2.75V Supply current value
                        dModuleAnalogPowerPos2_75V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(0, 4), 16)) * 0.00030517578125)
                        'ZFC A Analog -15.0V Supply current value - no need for the multiply by 6 as the ADC itself also add hardware gain and we see that as calibration value; do  the calibration measurement see with calibration factory
                        dModuleAnalogPowerNeg15_0V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125)) * 11
                        'ZFC A Analog 15.0V Supply current value
                        dModuleAnalogPowerPos15_0V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125)) * 11
                        'ZFC A Digital 5.0V Supply current value
                        dModuleAnalogPowerPos5_0V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125))
                        'ZFC A Analog 5.0V Supply digital supply current value
                        dModuleDigitalPowerPos5_0V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125))
                        'ZFC A Digital 3.3V Supply current value
                        dModuleDigitalPowerPos3_3V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125))
                        'ZFC A Digital 2.5V Supply current value
                        dModuleDigitalPowerPos2_5V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125))
                        'ZFC A Digital 1.2V Supply current value
                        dModuleDigitalPowerPos1_2V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125))

                        'Text der einzelnen Spannungsversorgungen auf Label schreiben + Farbe setzen
                        lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") + "V"
                        ' For each channel, the text is the value rounded to two decimals plus
                        ' "V". The back color comes from mod_Functions_CheckValueSetColor, given
                        ' the value, that channel's cdMax/cdMin constants, and coral and green.
                        lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerNeg15_0V_Value.Text = dModuleAnalogPowerNeg15_0V.ToString("0.00") + "V"
                        ' The value keeps the sign of its raw field; e.g. "F000" = -4096 gives
                        ' -1.25 × 11 = -13.75 V, and that signed number is what is compared with
                        ' the -15 V limits.
                        lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg15_0V, cdMaxModuleAnalogPowerNeg15_0V, cdMinModuleAnalogPowerNeg15_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerPos15_0V_Value.Text = dModuleAnalogPowerPos15_0V.ToString("0.00") + "V"
                        lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos15_0V, cdMaxModuleAnalogPowerPos15_0V, cdMinModuleAnalogPowerPos15_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") + "V"      'In KeithleyDmm-Dig oder Port H nachsehen ->Leistungselektronik
                        lbl_ModuleAnalogPowerPos5_0V_Value.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, cdMaxModuleAnalogPowerPos5_0V, cdMinModuleAnalogPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") + "V"    'In KeithleyDmm-Dig oder Port H nachsehen->Leistungselektronik
                        lbl_ModuleDigitalPowerPos5_0V_Value.BackColor =
                            mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If
                ' This case decodes on every reply, whether or not live view is on, so the two
                ' threshold fields hold the last received values. Only the label update below
                ' depends on the checkbox. The negative threshold is the first four hex digits and
                ' the positive threshold the next four, both signed 16-bit counts times
                ' 0.000335693359375 (11/32768); e.g. "1000" = 4096 gives 1.375 V, and "F000" gives
                ' -1.375 V.
                Case mod_Convert_FSPStringIntoInteger("FSP051_FieldActValueCompThrs")          'ADC value of power supply voltage over current limitation
                    'Negativer Grenzwert
                    dThresholdAnIntlkNegDirect = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(0, 4), 16)) * 0.000335693359375)
                    'Positiver Grenzwert
                    dThresholdAnIntlkPosDirect = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(4, 4), 16)) * 0.000335693359375)

                    If chk_EnvironmentLiveView.Checked = True Then
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                ' Unlike FSP051, the decoding here is inside the live-view check, so
                ' dInputAnIntlkNegDirect and dInputAnIntlkPosDirect stop updating while the box is
                ' unticked. The layout and 11/32768 scale are the same, with the negative input
                ' first.
                Case mod_Convert_FSPStringIntoInteger("FSP052_FieldActValueCompInputs")        'ADC value of power supply voltage over current limitation
                    If chk_EnvironmentLiveView.Checked = True Then
                        'Negativer Wert ADC digitized
                        dInputAnIntlkNegDirect = Convert.ToDouble((Convert.ToInt16((e.sData.Substring(0, 4)), 16)) * 0.000335693359375)
                        'Positiver Wert ADC digitized
                        dInputAnIntlkPosDirect = Convert.ToDouble((Convert.ToInt16((e.sData.Substring(4, 4)), 16)) * 0.000335693359375)

                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                ' Three one-byte fields sit at offsets 2, 4 and 6, and the first two characters
                ' are not read. Two hex digits never reach the Int16 sign bit, so each temperature
                ' is a whole number from 0 to 255; e.g. "1E" gives 30. The "00" format pads single
                ' digits, so 5 shows as "05°C".
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    If chk_EnvironmentLiveView.Checked = True Then
                        'ZFC A On PCB Environment Temperature value
                        dEnvironmentTemperatureValue = Convert.ToDouble(Convert.ToInt16((e.sData.Substring(2, 2)), 16))
                        'ZFC A Digital Regulator Temperature Value
                        dDigitalRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16((e.sData.Substring(4, 2)), 16))
                        'ZFC A Analog Regulator Temperature Value
                        dAnalogRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))

                        'Temperature Value Text
                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") + "°C"
                        ' Each sensor is colored against its own cdMax/cdMin temperature constants
                        ' through the same helper used for the supply rails.
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") + "°C"
                        lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") + "°C"
                        lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If
                ' Same as FSP020: the first six characters, scaled by 11/2^31, overwrite
                ' dMainADCValue and lbl_FieldActualValueADC_18b.
                Case mod_Convert_FSPStringIntoInteger("FSP063_MainADC_AverageValue")     'coil current as digitised value of main ADC
                    If chk_EnvironmentLiveView.Checked = True Then
                        dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * (11 / 2147483648.0)
                        mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                ' Four analog inputs use four hex digits each, at offsets 0, 4, 8 and 12, so 16
                ' characters are needed. They are decoded with the same signed 16-bit 11/32768
                ' scale. The raw voltage is shown first and then multiplied by a correction factor
                ' for each input.
                Case mod_Convert_FSPStringIntoInteger("FSP064_GenericADC_Values")
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' These values are locals, so unlike the supply and threshold readings
                        ' they are not kept after the reply is handled.
                        Dim dAnInputVal_A_raw As Double
                        Dim dAnInputVal_B_raw As Double
                        Dim dAnInputVal_C_raw As Double
                        Dim dAnInputVal_D_raw As Double
                        'Analog Input A
                        dAnInputVal_A_raw = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(0, 4), 16)) * 0.000335693359375)
                        'Analog Input B
                        dAnInputVal_B_raw = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(4, 4), 16)) * 0.000335693359375)
                        'Analog Input C
                        dAnInputVal_C_raw = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(8, 4), 16)) * 0.000335693359375)
                        'Analog Input D
                        dAnInputVal_D_raw = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(12, 4), 16)) * 0.000335693359375)

                        'Anzeige Analog Input A
                        lbl_AnalogInputValueA_raw.Text = dAnInputVal_A_raw.ToString("0.000") + "V"
                        'Anzeige Analog Input B
                        lbl_AnalogInputValueB_raw.Text = dAnInputVal_B_raw.ToString("0.000") + "V"
                        'Anzeige Analog Input C
                        lbl_AnalogInputValueC_raw.Text = dAnInputVal_C_raw.ToString("0.000") + "V"
                        'Anzeige Analog Input D
                        lbl_AnalogInputValueD_raw.Text = dAnInputVal_D_raw.ToString("0.000") + "V"

                        'Realwert Analog Input A
                        Dim dAnInputVal_A_real As Double
                        ' The factor is read from its text box on every reply, so an edit takes
                        ' effect with the next reply; e.g. a raw 1.375 V with factor "2" shows
                        ' 2.75 V. What non-numeric text yields depends on
                        ' mod_Convert_StringToDouble.
                        dAnInputVal_A_real = dAnInputVal_A_raw * mod_Convert_StringToDouble(tbo_AnalogInputValueA_CorFac.Text)
                        'Realwert Analog Input B
                        Dim dAnInputVal_B_real As Double
                        dAnInputVal_B_real = dAnInputVal_B_raw * mod_Convert_StringToDouble(tbo_AnalogInputValueB_CorFac.Text)
                        'Realwert Analog Input C
                        Dim dAnInputVal_C_real As Double
                        dAnInputVal_C_real = dAnInputVal_C_raw * mod_Convert_StringToDouble(tbo_AnalogInputValueC_CorFac.Text)
                        'Realwert Analog Input D
                        Dim dAnInputVal_D_real As Double
                        dAnInputVal_D_real = dAnInputVal_D_raw * mod_Convert_StringToDouble(tbo_AnalogInputValueD_CorFac.Text)
                        'Anzeige Realwert Analog Input A
                        lbl_AnalogInputValueA_real.Text = dAnInputVal_A_real.ToString("0.000") + "V"
                        'Anzeige Realwert Analog Input B
                        lbl_AnalogInputValueB_real.Text = dAnInputVal_B_real.ToString("0.000") + "V"
                        'Anzeige Realwert Analog Input C
                        lbl_AnalogInputValueC_real.Text = dAnInputVal_C_real.ToString("0.000") + "V"
                        'Anzeige Realwert Analog Input D
                        lbl_AnalogInputValueD_real.Text = dAnInputVal_D_real.ToString("0.000") + "V"

                    End If
                ' This case is gated by chk_DigitalComparatorsLiveView instead of the environment
                ' checkbox. The payload is read as four 10-character blocks. In each block two
                ' characters are skipped, then come four digits for the negative threshold and
                ' four for the positive one, at offsets 2/6, 12/16, 22/26 and 32/36, so at least
                ' 40 characters are needed. Blocks are numbered downward: the first feeds the
                ' labels ending in 4, the last those ending in 1.
                Case mod_Convert_FSPStringIntoInteger("FSP065_Generic_ADCs_ComparatorThresholds")
                    If chk_DigitalComparatorsLiveView.Checked = True Then
                        ' sThresholdCurValue holds the value already formatted to two decimals and
                        ' is reused for all eight thresholds.
                        Dim sThresholdCurValue As String

                        '################### Block 1: 0xA and 0x9 ###################################
                        'ComparatorNegThresholdCurValue4 == 0xA. //Negative Threshold 0x0A
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(2, 4), 16)) * 0.000335693359375).ToString("0.00")
                        lbl_ComparatorNegThresholdCurValue4.Text = sThresholdCurValue + "V"
                        lbl_ComparatorNegThresholdCurValue4.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue4.Text), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue4.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        'ComparatorPosThresholdCurValue4 == 0x9. //Positive Threshold 0x09
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(6, 4), 16)) * 0.000335693359375).ToString("0.00")
                        lbl_ComparatorPosThresholdCurValue4.Text = sThresholdCurValue + "V"
                        lbl_ComparatorPosThresholdCurValue4.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue4.Text), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue4.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        '################### Block 2: 0x7 and 0x6 ###################################
                        'ComparatorNegThresholdCurValue3 == 0x7 //Negative Threshold 0x07
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(12, 4), 16)) * 0.000335693359375).ToString("0.00")
                        ' Block 2, at offsets 12 and 16, feeds the index-3 labels with the same
                        ' rounding and set-value check as block 1.
                        lbl_ComparatorNegThresholdCurValue3.Text = sThresholdCurValue + "V"
                        lbl_ComparatorNegThresholdCurValue3.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue3.Text), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue3.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        'ComparatorPosThresholdCurValue3 == 0x6 //Positive Threshold 0x06
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(16, 4), 16)) * 0.000335693359375).ToString("0.00")
                        lbl_ComparatorPosThresholdCurValue3.Text = sThresholdCurValue + "V"
                        lbl_ComparatorPosThresholdCurValue3.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue3.Text), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue3.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        '################### Block 3: 0x5 and 0x4 ###################################
                        'ComparatorNegThresholdCurValue2 == 0x5 //Negative Threshold 0x05
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(22, 4), 16)) * 0.000335693359375).ToString("0.00")
                        ' Block 3, at offsets 22 and 26, feeds the index-2 labels.
                        lbl_ComparatorNegThresholdCurValue2.Text = sThresholdCurValue + "V"
                        lbl_ComparatorNegThresholdCurValue2.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue2.Text), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue2.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        'ComparatorPosThresholdCurValue2 == 0x4 //Positive Threshold 0x04
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(26, 4), 16)) * 0.000335693359375).ToString("0.00")
                        lbl_ComparatorPosThresholdCurValue2.Text = sThresholdCurValue + "V"
                        lbl_ComparatorPosThresholdCurValue2.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue2.Text), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue2.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        '################### Block 4: 0x3 and 0x2 ###################################
                        'ComparatorNegThresholdCurValue1 == 0x3 //Negative Threshold 0x03
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(32, 4), 16)) * 0.000335693359375).ToString("0.00")
                        ' Block 4, at offsets 32 and 36, feeds the index-1 labels; its positive
                        ' field ends at character 40.
                        lbl_ComparatorNegThresholdCurValue1.Text = sThresholdCurValue + "V"
                        lbl_ComparatorNegThresholdCurValue1.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue1.Text), Convert.ToDouble(tbo_ComparatorNegThresholdSetValue1.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        'ComparatorPosThresholdCurValue1 == 0x2 //Positive Threshold 0x02
                        sThresholdCurValue = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(36, 4), 16)) * 0.000335693359375).ToString("0.00")
                        lbl_ComparatorPosThresholdCurValue1.Text = sThresholdCurValue + "V"
                        lbl_ComparatorPosThresholdCurValue1.BackColor = mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdCurValue), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue1.Text), Convert.ToDouble(tbo_ComparatorPosThresholdSetValue1.Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If
                ' Nine 6-digit fields sit at offsets 0, 6, …, 48, so 54 characters are needed.
                ' Appending "00" turns each field into the top 24 bits of an 8-digit word.
                ' Convert.ToInt32 with base 16 reads that word as two's complement, so the field's
                ' sign is kept: "400000" becomes 0x40000000 = 1073741824, and "800000" becomes
                ' -2147483648. The result is then converted by
                ' mod_Convert_IntegerToDouble32BitScale.
                Case mod_Convert_FSPStringIntoInteger("FSP079_PI_Controller_Values")
                    'In FSP065_Generic_ADC_ComparatorThresholds werden ADC-Rohdaten irgendwelcher ADCs angezeigt,
                    'in FSP079 die Werte nach dem PI-Regler
                    If chk_ControllerLiveView.Checked = True Then
                        ' For each control, the value is assigned before that control's
                        ' chk_ExpandControl_DoWork call.
                        AdderControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16)) 'GlobalSetValue.Iq [BTR-Einheit]

                        AdderControl.chk_ExpandControl_DoWork()

                        mxc_Adder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16)) 'GlobalSetValue.IqRef
                        mxc_Adder2.chk_ExpandControl_DoWork()
                        mxc_Adder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16)) 'GlobalSetValue.IqRampGen
                        mxc_Adder1.chk_ExpandControl_DoWork()

                        ' The three PI outputs, at offsets 18, 24 and 30, are all assigned before
                        ' the one DoWork call on PiControllerControl.
                        PiControllerControl.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))
                        PiControllerControl.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                        PiControllerControl.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))
                        PiControllerControl.chk_ExpandControl_DoWork()

                        DifferenceMultiplierControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) + "00", 16))
                        DifferenceMultiplierControl.chk_ExpandControl_DoWork()

                        ' The field at offset 42 goes to mxc_lActualValue, and the last field, at
                        ' offset 48, goes to mxc_SetValue.
                        mxc_lActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) + "00", 16)) 'iq real

                        mxc_lActualValue.chk_ExpandControl_DoWork()
                        mxc_SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) + "00", 16)) 'ZFCmd_2
                        mxc_SetValue.chk_ExpandControl_DoWork()
                    End If

                ' This case runs whatever the state of the live-view checkboxes. The first six hex
                ' digits form the mask word and the next six the value word, each a 24-bit
                ' unsigned number; e.g. "000003000001" gives mask 3 and values 1.
                Case mod_Convert_FSPStringIntoInteger("FSP090_ZFCModuleInterlocks")
                    'Write received interlocklist into the list control for all Controls knowing and able to handle
                    'interlocklists
                    Dim uInterlockBits_Mask As ULong = Convert.ToUInt64(e.sData.Substring(0, 6), 16)
                    Dim uInterlockBits_Values As ULong = Convert.ToUInt64(e.sData.Substring(6, 6), 16)

                    'Write lock values into the list control for all Controls knowing and able to
                    'handle interlocklists
                    For indez = 0 To ciNumberOfModuleInterlocks - 1 Step 1
                        ' For each interlock index from 0 to ciNumberOfModuleInterlocks - 1, the
                        ' bit at that index is taken from both words. The value bit is passed as
                        ' the second argument and the mask bit as the third, and the list is
                        ' refreshed once after the loop, not once per entry.
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(indez, Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uInterlockBits_Values, indez)), Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uInterlockBits_Mask, indez)))
                    Next

                    'Refresh the list view control
                    InterlocklistControl.RefreshInterlockList()
            End Select
        End If
    End Sub

End Class
End Namespace
