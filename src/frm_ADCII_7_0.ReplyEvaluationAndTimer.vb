' Decodes hex replies from a USI module into status, supply, threshold, comparator, temperature
' and PI-controller values on this form, and polls the module by queuing read requests from a
' timer. Each timer tick queues "RD" requests, named by FSP, for the selected tab, but only if a
' device is open, no flashing or parameter writing is running, the buffer-load throttle allows it,
' the form is active and the module has attribute bit &H10000. The reply handler ignores replies
' for any position other than strctModulePosition, picks the fields for the FSP number, stores
' them in form fields and updates labels according to the live-view boxes, then calls the data
' logger. State shared across replies includes strctTemperaturControlPIController, whose actual
' value from the temperatures reply feeds the graph sample taken on the PI-output reply, and the
' graph array with its counter.
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft
Imports NationalInstruments.NI4882
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Imports System.IO.Ports
Imports ACU_Controls
Imports VB = Microsoft.VisualBasic
Imports System.Reflection.Emit
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.DataVisualization
Imports System.Data.OleDb
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes one reply for the module this form shows. e.sData is a hex string whose fields are
    ''' cut out at fixed character offsets per FSP, so each case needs the payload to reach its last
    ''' Substring, or Substring throws. Most cases store the decoded values in form fields on every
    ''' reply and write labels only when the matching live-view box is checked.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        'Declaration of variables
        Dim iFSP As Integer

        iFSP = e.iFSP

        ' Replies for any other USI or module position are dropped entirely, including the
        ' data-logger call at the end.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            ' Each Case turns an FSP name into its number at run time; the first matching case
            ' wins, and an FSP without a case only reaches the logging call.
            Select Case iFSP
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    If chk_EnvironmentLiveView.Checked Then
                        Dim ulModuleStatus As ULong
                        ' The whole payload is read as one hex number, e.g. "0105" gives 0x105 =
                        ' 261, which has bits 0, 2 and 8 set.
                        ulModuleStatus = System.Convert.ToUInt64(e.sData, 16)

                        ' A set bit colors its label green and a clear bit coral; bits 8, 5, 4, 3,
                        ' 2, 1 and 0 are tested, bits 6 and 7 are not.
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 8) = True Then
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If

                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 5) = True Then
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Interlocks.Text = "Tripline OK"
                        Else
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Interlocks.Text = "Tripline tripped"
                        End If

                        ' For bits 4 and 3 a set bit is the good state ("No Errors", "No
                        ' Warnings"), so these status bits report the absence of errors and
                        ' warnings.
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 4) = True Then
                            lbl_Errors.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Errors.Text = "No Errors"
                        Else
                            lbl_Errors.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Errors.Text = "Errors"
                        End If

                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 3) = True Then
                            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Warnings.Text = "No Warnings"
                        Else
                            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Warnings.Text = "warnings"
                        End If

                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 2) = True Then
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If

                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 1) = True Then
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If

                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 0) = True Then
                            lbl_Parameters.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Parameters.Text = "Parameters loaded"
                        Else
                            lbl_Parameters.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Parameters.Text = "Parameters NOT loaded"
                        End If

                    End If
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    ' RexswitchNegativeFB() & RexswitchPositiveFB() & PrechargeStateFB() & CollectorStateFB() 
                    Dim ulInterlockActuallySet As ULong
                    Dim ulInterlockMemorized As ULong
                    Dim iInterlockBit As Integer

                    ' Characters 0-1 hold the byte of currently active interlocks and characters
                    ' 2-3 the byte of memorized ones; e.g. "0301" means bits 0 and 1 are active
                    ' and only bit 0 is memorized.
                    ulInterlockActuallySet = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
                    ulInterlockMemorized = Convert.ToUInt64(e.sData.Substring(2, 2), 16)
                    ' Bits 0 to 4 are written, one interlock index per bit, into the list; the
                    ' memorized flag is passed before the actually-set flag.
                    For iInterlockBit = 0 To 4
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iInterlockBit, System.Convert.ToBoolean(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulInterlockMemorized, iInterlockBit)), System.Convert.ToBoolean(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulInterlockActuallySet, iInterlockBit)))
                    Next
                ' The serial number is the eight characters from offset 4, so the first four are
                ' skipped and a payload shorter than 12 characters throws.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    'Display serial number
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    'Addition interlocks are added at the end of the other text
                    'Various interlocks for each module with different text, e.g. AD1417 has plasma ignition, breakdown etc.
                    'Mask shows which parameter is active
                    Dim Masking As ULong
                    Dim Memorized As ULong
                    Dim i As Integer
                    ' The first byte is the mask and the second the memorized byte, each taken
                    ' from two hex characters.
                    Masking = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
                    Memorized = Convert.ToUInt64(e.sData.Substring(2, 2), 16)

                    ' For each of the five entries, from index 4 down to 0, the index is selected,
                    ' the entry is read into the control, both capture flags are assigned and the
                    ' entry is copied back; the flags are assigned between the read and the copy,
                    ' which is the order this read-modify-write needs.
                    For i = 4 To 0 Step -1
                        InterlocklistControl.piInterlockBitIndex = i
                        Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                        ' Both flags are inverted: a set mask bit clears
                        ' pbCaptureMemorizedInterlock and a set Memorized bit clears
                        ' pbCapturePendingInterlock, e.g. a mask of "01" turns memorized capture
                        ' off only for index 0.
                        InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(Masking, i)
                        InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(Memorized, i)
                        Call InterlocklistControl.CopyInterlockIntoInterlockList()
                    Next

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")
                    ' Six hex digits form a signed 24-bit value; appending "00" moves it into the
                    ' top of a 32-bit word, so Convert.ToInt32 keeps its sign, e.g. "800000"
                    ' becomes &H80000000 (Int32.MinValue) and "400000" becomes 1073741824. Every
                    ' 24-bit field below uses this pattern. The readback is stored whether or not
                    ' the live view is on.
                    strctTemperaturControlPIController.dTCPICReadBackSetValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_TemperaturesLiveView.Checked Then
                        ' The stored value is multiplied by 23.181818... only for the °C display;
                        ' the FSP053 and FSP076 cases use the same factor, so changing it here
                        ' alone would make set value and actual value disagree.
                        lbl_TempControl_SetValue.Text = (strctTemperaturControlPIController.dTCPICReadBackSetValue * 23.181818181818183).ToString("0.0") & "°C"
                    End If
                ' The payload holds eight 16-bit fields of four hex digits each at offsets 0 to
                ' 28, so it needs 32 characters; Convert.ToInt16 reads them as two's complement,
                ' so "F000" is -4096.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    'INFO: AI001: +2.75V, AI002: -12V, AI003: 12V, AI004: 5V, DI001: +5V, DI002: 3.3V, DI003: 2.5V, DI004: 1.2V
                    'Get values from received string
                    dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125)
                    ' Each count is worth 0.00030517578125 V, e.g. 0x1000 = 4096 gives 1.25 V; the
                    ' two 12 V rails are also multiplied by 11, so 0xF000 gives -1.25 × 11 =
                    ' -13.75 V here.
                    dModuleAnalogPowerNeg12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 11.0
                    dModuleAnalogPowerPos12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 11.0
                    dModuleAnalogPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)
                    'Update value and color in Environment Groupbox
                    If chk_EnvironmentLiveView.Checked Then
                        lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        ' Each rail has its own cdMax/cdMin pair, and coral and green are passed
                        ' in the same order on every label; the fields above are refreshed even
                        ' when the box is unchecked, only the labels wait on it.
                        lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerNeg12_0V_Value.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerPos12_0V_Value.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") & "V"
                        ' Limits are passed maximum first, then minimum.
                        lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, cdMaxModuleAnalogPowerPos5_0V, cdMinModuleAnalogPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ' Four signed 16-bit fields are scaled by 0.000335693359375 V per count, e.g.
                    ' 0x1000 gives 1.375 V. They are decoded on every reply, so the interlock list
                    ' below gets them even when the environment view is off.
                    dThresholdAnIntlkNegFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkPosFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)

                    If chk_EnvironmentLiveView.Checked Then
                        Call mod_Functions_FormatAndColorLabel(lbl_ThresholdNegFiltered, dThresholdAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_ThresholdNegUnfiltered, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_ThresholdPosFiltered, dThresholdAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_ThresholdPosUnfiltered, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                    ' The interlock list takes them in fixed slots 0 to 3 (negative filtered,
                    ' negative direct, positive filtered, positive direct) and is refreshed once,
                    ' after all four writes.
                    If InterlocklistControl.pbchk_LiveView_Checked = True Then
                        Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(0, dThresholdAnIntlkNegFilter)
                        Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(1, dThresholdAnIntlkNegDirect)
                        Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(2, dThresholdAnIntlkPosFilter)
                        Call InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(3, dThresholdAnIntlkPosDirect)
                        Call InterlocklistControl.RefreshInterlockList()
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    ' These use the same layout and scale as FSP051 but hold the comparator
                    ' inputs; they go only to labels, not to the interlock list.
                    dInputAnIntlkNegFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dInputAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    dInputAnIntlkPosFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                    dInputAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)

                    If chk_EnvironmentLiveView.Checked Then
                        Call mod_Functions_FormatAndColorLabel(lbl_InputValueNegFiltered, dInputAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_InputValueNegUnfiltered, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_InputValuePosFiltered, dInputAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_InputVoltagePosUnfiltered, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' The three board temperatures are single bytes at offsets 2, 4 and 6, read as
                    ' whole degrees (e.g. "1E" gives 30); characters 0-1 and 8-9 are skipped. The
                    ' ADC temperature is a 16-bit field at offset 10, so 14 characters are needed.
                    dEnvironmentTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                    dDigitalRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                    dAnalogRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))
                    ' The ADC field is signed; e.g. 0x0A00 = 2560 counts × 0.007781982421875 gives
                    ' 19.921875 °C, which the "00" format shows as "20°C".
                    dADCTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(10, 4), 16)) * 0.007781982421875

                    'Display temperatures in environment groupbox with color coding
                    If chk_EnvironmentLiveView.Checked Then
                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ADCTemperatureValue.Text = dADCTemperatureValue.ToString("00") & "°C"
                        lbl_ADCTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dADCTemperatureValue, cdMaxADCTemperatureValue, cdMinADCTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If
                    If chk_TemperaturesLiveView.Checked Then
                        ' Dividing by 23.18... puts the ADC temperature in the same unit as the
                        ' FSP030 set value; the label multiplies it back, so it shows
                        ' dADCTemperatureValue with one decimal. The FSP077 case later puts this
                        ' value into the graph history.
                        strctTemperaturControlPIController.dTCPICReadBackActValue = dADCTemperatureValue / 23.181818181818183
                        lbl_TempControl_ActValue.Text = (strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183).ToString("0.0") & "°C"
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP063_ADCFAVResult")
                    Dim uiADC1 As Integer
                    Dim dADCValueCorrected As Double

                    ' The main ADC result is taken from the first six hex characters as an integer
                    ' count.
                    uiADC1 = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6)

                    ' The count is scaled by 5.122274160385132E-09 V, so 1,000,000 counts give
                    ' about 0.005122 V, shown with six decimals.
                    dADCValueCorrected = uiADC1 * 5.122274160385132E-09
                    dMainADCValue = dADCValueCorrected

                    If chk_EnvironmentLiveView.Checked Then Call mod_Functions_FormatAndColorLabel(lbl_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits")
                    ' The output's upper and lower limits are two 24-bit fields at offsets 0 and 6
                    ' and go straight into the PI controller control, with no live-view check.
                    PiControllerControl.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings")
                    Dim uc_PiConfig As ULong
                    uc_PiConfig = Convert.ToUInt64(e.sData.Substring(1, 1), 16)
                    PiControllerControl.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(uc_PiConfig, 1)
                    PiControllerControl.pbIControllerSlowActive = System.Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uc_PiConfig, 0))

                    Dim dCalcCode As Double
                    If PiControllerControl.pbIControllerSlowActive Then
                        dCalcCode = 10 * Convert.ToDouble(Convert.ToInt32(e.sData.Substring(2, 8), 16) / 1048576)
                    Else
                        dCalcCode = 100000 * Convert.ToDouble(Convert.ToInt32(e.sData.Substring(2, 8), 16) / 1048576)
                    End If

                    If dCalcCode < 0 Then dCalcCode = 0
                    PiControllerControl.pdIValue = dCalcCode

                    ' The P gain uses the same 20-fraction-bit format in characters 18-25, so the
                    ' payload needs 26 characters; characters 10-17 are not read here.
                    PiControllerControl.pdP1Value = System.Convert.ToDouble(Convert.ToInt32(e.sData.Substring(18, 8), 16) / 1048576)
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits")
                    ' The off and on thresholds of the I-part disable comparator use the same
                    ' 24-bit layout as the limits.
                    PiControllerControl.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP076_Controller_SetValueDeviation")
                    strctTemperaturControlPIController.dTCPICReadbackDifference = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    ' The deviation is shown both in °C, with the same 23.18... factor as set and
                    ' actual value, and in V; these labels update whether or not a live-view box
                    ' is checked.
                    Call mod_Functions_FormatAndColorLabel(lbl_TempControlDifferenceInC, strctTemperaturControlPIController.dTCPICReadbackDifference * 23.181818181818183, Color.Black, Color.Blue, "0.0", "°C")
                    Call mod_Functions_FormatAndColorLabel(lbl_TempControlDifferenceInV, strctTemperaturControlPIController.dTCPICReadbackDifference, Color.Black, Color.Blue, "0.00", "V")
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP077_Controller_PI_Output")
                    strctTemperaturControlPIController.dTCPICPPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    strctTemperaturControlPIController.dTCPICIPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    strctTemperaturControlPIController.dTCPICPIPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))

                    Call mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_P_Part, strctTemperaturControlPIController.dTCPICPPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                    Call mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_I_Part, strctTemperaturControlPIController.dTCPICIPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                    Call mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_PI_Part, strctTemperaturControlPIController.dTCPICPIPartOutValue, Color.Black, Color.Blue, "0.00", "V")

                    ' Each FSP077 reply adds one sample. The counter is incremented before it is
                    ' used, so samples start at index counter+1; when it has reached the upper
                    ' bound, the array grows by 100 with ReDim Preserve, which keeps earlier
                    ' samples. E.g. bound 100 and counter 100 give bound 200, array 0..200 and the
                    ' new sample at index 101. Nothing here resets the counter.
                    If iTemperatureGraphCounter < lTemperatureControllerValuesMax Then
                        iTemperatureGraphCounter = iTemperatureGraphCounter + 1
                    Else
                        lTemperatureControllerValuesMax = lTemperatureControllerValuesMax + 100
                        ReDim Preserve strctTemperatureControllerValues(lTemperatureControllerValuesMax)
                        iTemperatureGraphCounter = iTemperatureGraphCounter + 1
                    End If
                    ' The temperature sample uses the actual value last stored by the FSP053 case,
                    ' so it is only current while temperatures are being read too.
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dTemperature = strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerP = strctTemperaturControlPIController.dTCPICPPartOutValue
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerI = strctTemperaturControlPIController.dTCPICIPartOutValue
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerPI = strctTemperaturControlPIController.dTCPICPIPartOutValue

                    ' The graph is redrawn only after the new sample has been fully written.
                    GenerateGraph()

            End Select
            'Add data to datalogging databse
            Call DataLogger_Fill()
        End If

    End Sub

    ''' <summary>
    ''' On each tick, after several gates, queues read ("RD") requests for the FSPs that the visible
    ''' tab displays; each tab's live-view box decides whether its reads are queued.
    ''' </summary>
    Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
        'TimerXXXms is used for a windows based execution of commands which e.g. are shown in the control panels. It is necessary as text boxes can easily be monitored and actions will be linked to them.
        'On the other hand, it increases concerning communication and flexiblity the interaction with the GUI.


        If ProjectWideVariables.bReadButtonVisible = True Then
            ' The read button follows the global flag on every tick, even when no device is open.
            btn_ReadTempContrPIConfiguration.Visible = True
        Else
            btn_ReadTempContrPIConfiguration.Visible = False
        End If


        'Following code of the timer function shall only be executed if a valid com port is connected
        If (ProjectWideVariables.bFT_DeviceOpen = True) Then
            'Following code of the timer function shall only be executed if a valid com port is connected
            If FriendGlobal_bMFUFlashProgrammingActive = False Then
                ' While parameters are being written into the USB send buffer, no reads are added
                ' and the skip counter does not advance.
                If ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
                    ' Throttles polling by buffer load: reads are queued only once the counter has
                    ' reached the fill percentage. E.g. at 30 % fill, 30 ticks are skipped between
                    ' sends; at 0 % every tick sends.
                    If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                        ' The counter is cleared as soon as the gate opens, even if the window or
                        ' tab checks below then send nothing.
                        iSkipTimerExecutionCounter = 0
                        'Only execute if window is in front of all other windows
                        If Not (WindowState = FormWindowState.Minimized) And GetActiveWindow() = Me.Handle Then
                            'Only execute if the active module has a save control panels
                            If System.Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then
                                'Only write in USB send buffer if a control panel is on top of all other windows

                                Select Case ADCTabControl.SelectedTab.Name
                                    ' The Environment tab queues seven reads per tick, the most of
                                    ' any tab.
                                    Case TabEnvironmentData.Name
                                        If chk_EnvironmentLiveView.Checked Then
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                                        End If
                                    ' The Calibration tab queues nothing.
                                    Case TabCalibration.Name
                                    ' The temperature control tab reads set value, temperatures,
                                    ' deviation and PI output; FSP053 is included so the actual
                                    ' value stored for the graph stays fresh.
                                    Case TabTemperatureControl.Name
                                        If chk_TemperaturesLiveView.Checked Then
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP076_Controller1_SetValueDeviation", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_PI_Output", "")
                                        End If
                                    ' The interlock tab reads only thresholds and interlock
                                    ' states, and only when the interlock list's own live-view box
                                    ' is checked, not chk_EnvironmentLiveView.
                                    Case TabInterlockConfiguration.Name
                                        If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                        End If
                                End Select
                            End If
                        End If
                    Else
                        iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                    End If
                End If
            End If
        End If

    End Sub

End Class

End Namespace
