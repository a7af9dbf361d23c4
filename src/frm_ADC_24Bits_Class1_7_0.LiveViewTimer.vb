' Drives the live view of one ADC module form. On each Timer100ms tick it queues "RD" read
' requests into the USB send buffer for the module at strctModulePosition, then repaints the
' selected tab's labels from FriendClass_ fields. A tick is dropped while the device is closed,
' while flash programming runs, or while parameters are being written into the send buffer. The
' remaining ticks are thinned in step with how full that buffer is. The environment, temperature
' control and interlock tabs each have their own live view switch, and the temperature tab also
' appends samples to a growing array and redraws a graph. After the tab work, the data logger
' channels assigned to this form queue at most one read per parameter group.
Option Explicit On
Option Strict On

Imports System.IO.File
Imports Microsoft.VisualBasic

Imports System.Math

Imports System.Threading

Imports NationalInstruments.NI4882

Imports System.Runtime.InteropServices

Imports ACU_Controls

Imports ShowMsg


Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class1_7_0
    Inherits System.Windows.Forms.Form

#Region "Structure Definitions"
#End Region
#Region "Variable Declaration"
    ''' <summary>
    ''' Positions of the ADCTabControl pages. Timer_Tick casts SelectedIndex straight to this enum,
    ''' so the values must follow the page order, and adding or moving a page shifts every case in
    ''' the tick handler. An index of 5 or more matches no member and falls to Case Else.
    ''' </summary>
    Public Enum enum_TabNameIndex As Integer
        TabName_EnvironmentData = 0
        TabName_Calibration
        TabName_TemperatureControl
        TabName_InterlockConfiguration
        TabName_DataLogger
    End Enum
	'define a variable for temperatures and PI Controller out values for the graph
	Friend Structure strct_TemperatureValues
		Dim dTemperatur As Double 'Temperature
		Dim dControllerP As Double 'P-Part of the PI Controller Output
		Dim dControllerI As Double 'I-Part of the PI Controller Output
		Dim dControllerPI As Double 'PI-Part of the PI Controller Output
	End Structure
#End Region

#Region "Timer"
	''' <summary>
	''' Each run only queues read requests and paints from stored fields, and nothing here waits for
	''' a reply. A value shown on a tick is therefore whatever the field held at that moment, not
	''' necessarily the answer to the request queued on the same tick.
	''' </summary>
	Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick
        ' The whole tick is ignored unless the device is open, no flash programming is active and
        ' no parameter write is filling the send buffer. Inside, iSkipTimerExecutionCounter thins
        ' the work by buffer load. With the buffer at 30 percent, ticks that find the counter at 0
        ' to 29 only increment it, and the tick that finds 30 clears it and runs, so one tick in
        ' 31 does work. At 0 percent every tick runs.
        If ProjectWideVariables.bFT_DeviceOpen And
            FriendGlobal_bMFUFlashProgrammingActive = False And
            ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then

            '#############################################################################################################
            'Quick Hack als provisorischer Workaround, damit zwischen Parameter verlieren und liveview treffen punktgenau
            If Not (iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent) Then
                'Timer mal wieder ausführen

                iSkipTimerExecutionCounter = 0
                '#############################################################################################################

                '#############################################################################################################
                'Check if it makes sense to update the liveview values
                If (Me.WindowState <> FormWindowState.Minimized) And
                        GetActiveWindow() = Me.Handle And
                        CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then
                    ' Reached only when the form is not minimized, it is the active window and the
                    ' &H10000 bit of the module's iAttributes entry is set. Otherwise the tab
                    ' refresh is skipped, but the data logger block further down still runs.
                    Dim enumTabnames As enum_TabNameIndex = CType(Me.ADCTabControl.SelectedIndex, enum_TabNameIndex)

                    ' The calibration tab and any index without a member do nothing. The other
                    ' three tabs each check their own live view switch before reading or painting.
                    Select Case enumTabnames
                        Case enum_TabNameIndex.TabName_EnvironmentData
                            If Me.chk_EnvironmentLiveView.Checked = True Then
                                ' Seven requests are queued on every running tick while the
                                ' environment live view is on. The data logger block can queue
                                ' FSP050, FSP051, FSP052, FSP053 and FSP063 again in the same
                                ' tick, because its flags do not know about these requests.
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")

                                ' Each status label mirrors one bit of
                                ' FriendClass_ulFSP001_ModuleStatus: a set bit is the good state
                                ' and paints light green, a clear bit paints light coral. Bits 8,
                                ' 5, 4, 3, 2, 1 and 0 are shown in that order, and bits 6 and 7
                                ' are not shown.
                                If mod_Functions_CheckIfSpecificBitIsSet(FriendClass_ulFSP001_ModuleStatus, 8) = True Then
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                                Else
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_USIInHighspeed.Text = "USI in Standard mode"
                                End If

                                If mod_Functions_CheckIfSpecificBitIsSet(FriendClass_ulFSP001_ModuleStatus, 5) = True Then
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Interlocks.Text = "Tripline OK"
                                Else
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Interlocks.Text = "Tripline tripped"
                                End If

                                If mod_Functions_CheckIfSpecificBitIsSet(FriendClass_ulFSP001_ModuleStatus, 4) = True Then
                                    lbl_Errors.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Errors.Text = "No Errors"
                                Else
                                    lbl_Errors.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Errors.Text = "Errors"
                                End If

                                ' For bits 4 and 3 the set state reads as "No Errors" and "No
                                ' Warnings", so a module reporting a fault clears the bit and
                                ' turns the label coral.
                                If mod_Functions_CheckIfSpecificBitIsSet(FriendClass_ulFSP001_ModuleStatus, 3) = True Then
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Warnings.Text = "No Warnings"
                                Else
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Warnings.Text = "warnings"
                                End If

                                If mod_Functions_CheckIfSpecificBitIsSet(FriendClass_ulFSP001_ModuleStatus, 2) = True Then
                                    lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_ModuleReady.Text = "Module Ready"
                                Else
                                    lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleReady.Text = "Module not Ready"
                                End If

                                If mod_Functions_CheckIfSpecificBitIsSet(FriendClass_ulFSP001_ModuleStatus, 1) = True Then
                                    lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_CheckSum.Text = "Checksum OK"
                                Else
                                    lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_CheckSum.Text = "Checksum failed"
                                End If

                                If mod_Functions_CheckIfSpecificBitIsSet(FriendClass_ulFSP001_ModuleStatus, 0) = True Then
                                    lbl_Parameters.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Parameters.Text = "Parameters loaded"
                                Else
                                    lbl_Parameters.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Parameters.Text = "Parameters NOT loaded"
                                End If

                                ' The serial number string is shown as stored, with no formatting
                                ' or check here.
                                lbl_ModuleSerialNumber.Text = sModuleSerialNumber

                                '########## Digital Power ###########
                                lbl_ModuleDigitalPowerPos1_2V_Value.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                                ' Supply voltages are rounded to two decimals with a trailing V,
                                ' for example 3.2871 becomes "3.29V".
                                lbl_ModuleDigitalPowerPos2_5V_Value.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos3_3V_Value.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos5_0V_Value.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"

                                'Min / Max Bereiche Überprüfen
                                lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                ' Each background comes from mod_Functions_CheckValueSetColor,
                                ' called with the measured value, then the max limit, then the min
                                ' limit, then the coral and green colors. Keep max before min when
                                ' adding a rail.
                                lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                'Werte für Analog-Bereich da
                                lbl_ModuleAnalogPowerPos2_75V_Value.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos5_0V_Value.Text = Format(FriendClass_dModuleAnalogPowerPos5_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos12_0V_Value.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                                ' The -12 V rail alone among the supplies goes through
                                ' mod_Functions_FormatAndColorLabel (black, blue, "0.00", "V")
                                ' instead of plain Format. Its background is still set by the
                                ' range check that follows.
                                Call mod_Functions_FormatAndColorLabel(lbl_ModuleAnalogPowerNeg12_0V_Value, FriendClass_dModuleAnalogPowerNeg12_0V, Color.Black, Color.Blue, "0.00", "V")

                                'Min / Max Bereiche Überprüfen
                                lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos5_0V, cdMaxModuleAnalogPowerPos5_0V, cdMinModuleAnalogPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                '  Input Voltages #######
                                Call mod_Functions_FormatAndColorLabel(lbl_InputVoltagePosUnfiltered, FriendClass_cInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                                ' Input and threshold values get only the format call with the
                                ' same colors and "0.00" V pattern, with no range check on their
                                ' backgrounds.
                                Call mod_Functions_FormatAndColorLabel(lbl_InputValuePosFiltered, FriendClass_dInputAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_InputValueNegUnfiltered, FriendClass_dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_InputValueNegFiltered, FriendClass_dInputAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")

                                ' Comparator Threshold Values 
                                Call mod_Functions_FormatAndColorLabel(lbl_ThresholdPosUnfiltered, FriendClass_dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_ThresholdPosFiltered, FriendClass_dThresholdAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_ThresholdNegUnfiltered, FriendClass_dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_ThresholdNegFiltered, FriendClass_dThresholdAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")

                                ''environment data############
                                lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") & "°C"
                                ' The first three temperatures use "00", so they are rounded to
                                ' whole degrees and padded to two digits: 7.4 becomes "07°C" and
                                ' 123.6 becomes "124°C". The ADC temperature keeps one decimal.
                                lbl_DigitalRegulatorTemperatureValue.Text = Format(FriendClass_dDigitalRegulatorTemperatureValue, "00") & "°C"
                                lbl_AnalogRegulatorTemperatureValue.Text = Format(FriendClass_dAnalogRegulatorTemperatureValue, "00") & "°C"
                                lbl_ADCTemperatureValue.Text = Format(FriendClass_dADCTemperatureValue, "0.0") & "°C"

                                'Color the labels if values are out of range
                                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                ' Temperature limits are read from FriendClass_ fields on each
                                ' tick, unlike the cd-prefixed supply limits, with the same
                                ' max-then-min argument order.
                                lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDigitalRegulatorTemperatureValue, FriendClass_dMaxDigitalRegulatorTemperatureValue, FriendClass_dMinDigitalRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dAnalogRegulatorTemperatureValue, FriendClass_dMaxAnalogRegulatorTemperatureValue, FriendClass_dMinAnalogRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                ' The main ADC value after this uses "00.000000", so 1.2345678 is
                                ' shown as "01.234568V".
                                lbl_ADCTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dADCTemperatureValue, FriendClass_dMaxADCTemperatureValue, FriendClass_dMinADCTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                ' ADC Output Value
                                Call mod_Functions_FormatAndColorLabel(lbl_ActualValueADC, FriendClass_dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                            Else

                                'LiveView JetztDeaktiviert =>  Werte Zurücksetzen....
                                lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
                                ' With the environment live view off, every tick rewrites the
                                ' values with "- - -", so no stale number survives. Supply labels
                                ' go back to white, while temperature and status labels use grey
                                ' 224,224,224.
                                lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"

                                lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
                                lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
                                lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
                                lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White

                                'Werte für Analog-Bereich deaktivieren.... 
                                lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerPos12_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerNeg12_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"

                                lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
                                lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
                                lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = Color.White
                                lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = Color.White

                                '  Input Voltages #######
                                lbl_InputVoltagePosUnfiltered.Text = "- - -"
                                lbl_InputValuePosFiltered.Text = "- - -"
                                lbl_InputValueNegUnfiltered.Text = "- - -"
                                lbl_InputValueNegFiltered.Text = "- - -"

                                ' Comparator Threshold Values 
                                lbl_ThresholdPosUnfiltered.Text = "- - -"
                                lbl_ThresholdPosFiltered.Text = "- - -"
                                lbl_ThresholdNegUnfiltered.Text = "- - -"
                                lbl_ThresholdNegFiltered.Text = "- - -"

                                ''environment data############
                                lbl_EnvironmentTemperatureValue.Text = "- - -"
                                lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
                                lbl_AnalogRegulatorTemperatureValue.Text = "- - -"
                                lbl_ADCTemperatureValue.Text = "- - -"

                                lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ADCTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                                ' ADC Output Value
                                lbl_ActualValueADC.Text = "- - -"

                                lbl_ModuleSerialNumber.Text = "- - -"

                                lbl_Errors.Text = "- - -"
                                lbl_Warnings.Text = "- - -"
                                lbl_USIInHighspeed.Text = "- - -"
                                lbl_Interlocks.Text = "- - -"
                                lbl_ModuleReady.Text = "- - -"
                                lbl_CheckSum.Text = "- - -"
                                lbl_Parameters.Text = "- - -"

                                lbl_Errors.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_Warnings.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_Parameters.BackColor = Color.FromArgb(224, 224, 224)

                            End If


                        ' Selecting the calibration tab leaves only the data logger reads active
                        ' on each tick.
                        Case enum_TabNameIndex.TabName_Calibration
                        Case enum_TabNameIndex.TabName_TemperatureControl
                            ' This switch gates both the readings and the graph. The graph
                            ' advances only while this tab is selected and the form is active and
                            ' not minimized.
                            If Me.chk_TemperaturesLiveView.Checked = True Then

                                'Tempeature Control Calculation ######################
                                'get parameters --------->
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_PI_Output", "")
                                ' Together with the PI output request above, these four reads
                                ' concern the temperature controller. The labels below read
                                ' FriendClass_strctTemperaturControlPIController, which this file
                                ' never writes.
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP076_Controller1_SetValueDeviation", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")

                                ' Read-back values are multiplied by 23.181818181818183 for
                                ' display in °C, so a read-back of 1.10 gives 25.5 and shows
                                ' "25.5°C". The same factor appears in both value labels, the
                                ' difference label and the graph sample, so a change must be made
                                ' in all four places.
                                lbl_Display_Set_Value.Text = Format(FriendClass_strctTemperaturControlPIController.dTCPICReadBackSetValue * 23.181818181818183, "0.0") & "°C"
                                lbl_Display_Actual_Value.Text = Format(FriendClass_strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183, "0.0") & "°C"

                                Call mod_Functions_FormatAndColorLabel(lbl_DisplayDifferenceInC, FriendClass_strctTemperaturControlPIController.dTCPICReadbackDifference * 23.181818181818183, Color.Black, Color.Blue, "0.0", "°C")
                                ' The same difference is shown twice: scaled to °C above, and
                                ' unscaled here with two decimals and a V suffix.
                                Call mod_Functions_FormatAndColorLabel(lbl_DisplayDifferenceInV, FriendClass_strctTemperaturControlPIController.dTCPICReadbackDifference, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_Display_PI_Controller_P_Part, FriendClass_strctTemperaturControlPIController.dTCPICPPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_Display_PI_Controller_I_Part, FriendClass_strctTemperaturControlPIController.dTCPICIPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                                Call mod_Functions_FormatAndColorLabel(lbl_Display_PI_Controller_PI_Part, FriendClass_strctTemperaturControlPIController.dTCPICPIPartOutValue, Color.Black, Color.Blue, "0.00", "V")

                                ''Graph Temperature start
                                If iTemperatureGraphCounter < lTemperatureControllerValuesMax Then
                                    ' Below lTemperatureControllerValuesMax the array has room
                                    ' for the next sample. This assumes the array's
                                    ' upper bound is already at least that value before the first
                                    ' sample.
                                    iTemperatureGraphCounter = iTemperatureGraphCounter + 1
                                Else
                                    ' When the counter reaches the limit, the limit grows by 100
                                    ' and the counter advances into the new room.
                                    lTemperatureControllerValuesMax = lTemperatureControllerValuesMax + 100
                                    ' ReDim Preserve keeps the samples already stored and extends
                                    ' the upper bound to the new limit. For example, with limit
                                    ' 100 and counter 100, the limit becomes 200, the array spans
                                    ' 0 to 200 and this sample lands in slot 101. CInt raises an
                                    ' OverflowException once the limit passes Integer.MaxValue.
                                    ReDim Preserve strctTemperatureControllerValues(CInt(lTemperatureControllerValuesMax))
                                    iTemperatureGraphCounter = iTemperatureGraphCounter + 1
                                End If
                                ' The counter is advanced before the write, so each tick fills the
                                ' slot after the previous sample. The temperature is stored
                                ' already in °C and the controller parts unscaled. Nothing in this
                                ' file resets the counter, so the array keeps growing on every
                                ' tick that reaches this branch.
                                strctTemperatureControllerValues(iTemperatureGraphCounter).dTemperatur = FriendClass_strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183
                                strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerP = FriendClass_strctTemperaturControlPIController.dTCPICPPartOutValue
                                strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerI = FriendClass_strctTemperaturControlPIController.dTCPICIPartOutValue
                                ' Generate_GraphTemp is called only after all four fields of the
                                ' new slot are written, so the sample is complete when it runs.
                                strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerPI = FriendClass_strctTemperaturControlPIController.dTCPICPIPartOutValue

                                'Call function for generating a graph for the temperature control
                                Call Generate_GraphTemp()
                                'Graph Temperature end

                            Else
                                ' Only the label texts are reset here. The graph array and its
                                ' counter are left as they are, so switching the live view back on
                                ' continues the same series.
                                lbl_Display_Set_Value.Text = " - - - "
                                lbl_Display_Actual_Value.Text = " - - - "
                                lbl_DisplayDifferenceInC.Text = " - - - "
                                lbl_DisplayDifferenceInV.Text = " - - - "
                                lbl_Display_PI_Controller_P_Part.Text = " - - - "
                                lbl_Display_PI_Controller_I_Part.Text = " - - - "
                                lbl_Display_PI_Controller_PI_Part.Text = " - - - "

                            End If
                        Case enum_TabNameIndex.TabName_InterlockConfiguration
                            If Me.WindowState <> FormWindowState.Minimized Then
                                ' pbchk_LiveView_Checked is the interlock list control's own
                                ' switch. When it is off nothing is cleared, so the list keeps its
                                ' last values.
                                If Me.InterlocklistControl.pbchk_LiveView_Checked = True Then

                                    'call all events for refreshing the actual values
                                    Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                    Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

                                    'copy actual values into list
                                    For iInterlock As Integer = 0 To 4
                                        ' Indices 0 to 3 take the measured value from the four
                                        ' FriendClass_dThresholdAnIntlk fields in the order
                                        ' NegFilter, NegDirect, PosFilter, PosDirect. Index 4
                                        ' assigns nothing, so its copy runs with the value left
                                        ' from index 3.
                                        Select Case iInterlock
                                            Case 0
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_dThresholdAnIntlkNegFilter
                                            Case 1
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_dThresholdAnIntlkNegDirect
                                            Case 2
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_dThresholdAnIntlkPosFilter
                                            Case 3
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_dThresholdAnIntlkPosDirect
                                            Case Else
                                        End Select
                                        ' The property writes act as arguments for
                                        ' CopyInterlockActualValuesIntoInterlockList. The pending
                                        ' flag, memorized flag and bit index must all be set for
                                        ' an index before its copy call. RefreshInterlockList runs
                                        ' once, after all five copies.
                                        InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iInterlock).bInterlockNotPending
                                        InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iInterlock).bInterlockNotMemorized
                                        InterlocklistControl.piInterlockBitIndex = iInterlock
                                        Call InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                    Next

                                    'refresh afterwards
                                    Call InterlocklistControl.RefreshInterlockList()
                                End If
                            End If
                        Case Else
                    End Select
                End If

                '################################################################################################################################################
                '#                                                                                                                                              #
                '#    DataLogger                                                                                                                                #
                '#                                                                                                                                              #
                '################################################################################################################################################
                Dim bDLTemperaturesReadingDone As Boolean = False
                ' These four flags are local and start false on every running tick. They ensure
                ' each parameter group is requested at most once per tick, however many logger
                ' channels need it; for example, three channels whose names contain "Temperature"
                ' queue a single FSP053 read.
                Dim bDLSupplyReadingDone As Boolean = False
                Dim bDLADCResultReadingDone As Boolean = False
                Dim bDLPotiAndComparatorsReadingDone As Boolean = False

                ' Channels 1 to 20 are scanned on every tick that passes the skip counter,
                ' whatever the window state, selected tab or live view switches. A channel counts
                ' when it is in use and this form's Name contains the channel's
                ' sDLChannelInUseByThisForm text.
                For iDataLoggingChannelIndex As Integer = 1 To 20

                    'only read a channel if it is observed from the datalogger and assigned to this form
                    If FriendGlobal_strctDataLogger(iDataLoggingChannelIndex).bDLChannelInUse = True And
                        Me.Name.Contains(FriendGlobal_strctDataLogger(iDataLoggingChannelIndex).sDLChannelInUseByThisForm) = True Then

                        'ok... we must read data...
                        'read datalogger channel results:
                        If InStr(FriendGlobal_strctDataLogger(iDataLoggingChannelIndex).sDLCurrentChannelName, "Main 18Bit") > 0 And
                            bDLADCResultReadingDone = False Then
                            ' Channel names are matched by substring with InStr and tested in a
                            ' fixed order. A name matching an earlier group whose read is already
                            ' done still falls through to the later tests.
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                            bDLADCResultReadingDone = True
                        ElseIf InStr(FriendGlobal_strctDataLogger(iDataLoggingChannelIndex).sDLCurrentChannelName, "Supply") > 0 And
                            bDLSupplyReadingDone = False Then
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                            bDLSupplyReadingDone = True
                        ElseIf InStr(FriendGlobal_strctDataLogger(iDataLoggingChannelIndex).sDLCurrentChannelName, "Temperature") > 0 And
                            bDLTemperaturesReadingDone = False Then
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                            bDLTemperaturesReadingDone = True
                        ElseIf InStr(FriendGlobal_strctDataLogger(iDataLoggingChannelIndex).sDLCurrentChannelName, "Int.") > 0 And
                            bDLPotiAndComparatorsReadingDone = False Then
                            ' Interlock channels, matched by "Int.", need both potentiometer and
                            ' comparator values, so two reads are queued under one flag.
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                            bDLPotiAndComparatorsReadingDone = True
                        End If
                    End If
                Next iDataLoggingChannelIndex
            Else
                'Immer mal wieder überspringen, wenn UsbSendBuffer voller wird
                ' > Workaound (Hack) für Live-View / Parameter senden in Modul ADC-24 Bit
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
