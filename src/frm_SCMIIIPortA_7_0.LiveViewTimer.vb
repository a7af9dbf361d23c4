' Polls one hardware module on each timer tick and shows its live readings on whichever tab page
' is selected. Each tick first checks shared flags: the device must be open, no flash programming
' may be running and no other code may be filling the USB send buffer. It then throttles itself by
' how full that buffer is. On the environment page it queues read requests, calls DecodeFSP001 and
' paints the voltage, temperature, ADC and comparator labels from FriendClass_ fields. On the
' controller page it only queues reads. On the interlock page it queues reads and passes values to
' InterlocklistControl one interlock at a time, then asks for a single refresh.
Imports NationalInstruments.NI4882
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form

    'Declarations

#Region " Timer function to poll the FSP001, 011, 052, 053, 054 to show ActualValues"
    ''' <summary>
    ''' Tick handler for Timer100ms. It returns nothing; its only effects are read requests passed
    ''' to mod_Events_WriteIntoUSBSendBuffer and changes to labels and to InterlocklistControl. It
    ''' runs again on every tick, so every branch below is repeated for as long as its conditions
    ''' hold.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

        ' VB's And does not short-circuit, so all three flags are read on every tick. Live-view
        ' reads are queued only while the device is open, FriendGlobal_bMFUFlashProgrammingActive
        ' is False and no parameter write into the send buffer is in progress. While any of these
        ' fails, iSkipTimerExecutionCounter does not change either.
        If ProjectWideVariables.bFT_DeviceOpen And _
            Not FriendGlobal_bMFUFlashProgrammingActive And _
           Not (ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer) Then
            ' Not (a < b) means the counter has reached the buffer fill percentage. With a fill of
            ' 0 the body runs on every tick. With a fill of 30 the counter climbs from 0 to 30
            ' over thirty skipped ticks, and the thirty-first tick runs. The percentage is re-read
            ' each tick, so a draining buffer shortens the wait: a counter of 12 with the fill
            ' dropping to 10 runs at once.
            If Not (iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent) Then
                ' Restart the throttle so the next run again waits for as many ticks as the
                ' current buffer fill percentage.
                iSkipTimerExecutionCounter = 0
                'If the form is minimized or not in the foreground exit
                If (Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And _
                    CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536)) Then

                        ' Reached only when the window is not minimized and GetActiveWindow
                        ' returns this form's handle. The module's iAttributes word for the
                        ' current iUSINr/iModuleNr position must also have the bit with value
                        ' 65536 set. Because that test also uses And, the
                        ' FriendGlobal_strctModuleInfo entry is indexed even when the window
                        ' checks fail. Dispatch compares the selected page's Name string; any
                        ' other page matches no case, and the tick does nothing more.
                        Select Case Me.Tab_Control_Select.SelectedTab.Name

                            ' Environment page: with live view on it queues seven reads, decodes
                            ' them and shows rails, temperatures, ADC values and comparator
                            ' values. With live view off it writes placeholders instead.
                            Case TabEnvironmentData.Name
                                ' The checkbox is re-read on every run of the tick, so toggling it
                                ' switches between the live and placeholder branches on the next
                                ' run, with no other state to reset.
                                If chk_EnvironmentLiveView.Checked = True Then

                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP050_SupplyMonitoring", _
                                                                      "")
                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP051_PotiValues", _
                                                                      "")
                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP052_ComparatorValues", _
                                                                      "")
                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP053_ModuleTemperatures", _
                                                                      "")
                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP054_HS_ADC_Values", _
                                                                      "")
                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP001_ModuleStatus", _
                                                                      "")
                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP011_ModuleInterlocksMask_n", _
                                                                      "")


                                    'Decode all the param from the FSP files
                                    DecodeFSP001()

                                    'Show the module values on the screen

                                    'Module power levels
                                    lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                                    ' The "0.00" format rounds to two decimals and keeps the
                                    ' leading zero, so 1.2 shows as 1.20V and -11.987 as -11.99V.
                                    ' The figures shown are whatever the FriendClass_ fields hold
                                    ' after DecodeFSP001 has run in this tick.
                                    lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                                    lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                                    lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                                    lbl_ModuleDigitalPowerPos12_0V.Text = Format(FriendClass_dModuleDigitalPowerPos12_0V, "0.00") & "V"
                                    lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                                    lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                                    lbl_ModuleAnalogPowerPos2_75V.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") & "V"

                                    ' Every colour call passes its arguments in the same order:
                                    ' the reading, the maximum, the minimum, cColorLightCoral,
                                    ' then cColorLightGreen. The returned colour replaces
                                    ' BackColor on every live tick, so any colour set on these
                                    ' labels elsewhere is overwritten here.
                                    lbl_ModuleDigitalPowerPos1_2V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, _
                                                                         dMaxModuleDigitalPowerPos1_2V, _
                                                                         dMinModuleDigitalPowerPos1_2V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    ' Same pattern for the 2.5V rail; its max and min fields are
                                    ' form-level fields, not FriendClass_ fields.
                                    lbl_ModuleDigitalPowerPos2_5V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, _
                                                                         dMaxModuleDigitalPowerPos2_5V, _
                                                                         dMinModuleDigitalPowerPos2_5V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    ' Same pattern for the 3.3V rail, again using the form-level
                                    ' max and min pair.
                                    lbl_ModuleDigitalPowerPos3_3V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, _
                                                                         dMaxModuleDigitalPowerPos3_3V, _
                                                                         dMinModuleDigitalPowerPos3_3V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    ' Same pattern for the 5.0V rail; the limits must be passed
                                    ' max first, then min, to match the other calls.
                                    lbl_ModuleDigitalPowerPos5_0V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, _
                                                                         dMaxModuleDigitalPowerPos5_0V, _
                                                                         dMinModuleDigitalPowerPos5_0V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    ' The lower limit for this rail is the field
                                    ' dMinModuleDigitalPowerPos12_0V. Keep it paired with
                                    ' dMaxModuleDigitalPowerPos12_0V if either field is renamed.
                                    lbl_ModuleDigitalPowerPos12_0V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos12_0V, _
                                                                         dMaxModuleDigitalPowerPos12_0V, _
                                                                         dMinModuleDigitalPowerPos12_0V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    ' The analog rails are coloured in a different order from the
                                    ' one in which their Text is set. Each label is still paired
                                    ' with its own value and limits, so the order between labels
                                    ' does not matter.
                                    lbl_ModuleAnalogPowerPos2_75V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, _
                                                                         dMaxModuleAnalogPowerPos2_75V, _
                                                                         dMinModuleAnalogPowerPos2_75V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    ' Positive 12V analog rail, using the
                                    ' dMaxModuleAnalogPowerPos12_0V and
                                    ' dMinModuleAnalogPowerPos12_0V pair.
                                    lbl_ModuleAnalogPowerPos12_0V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, _
                                                                         dMaxModuleAnalogPowerPos12_0V, _
                                                                         dMinModuleAnalogPowerPos12_0V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    ' Negative 12V analog rail; its max and min fields are passed
                                    ' in the same positions as for the positive rails.
                                    lbl_ModuleAnalogPowerNeg12_0V.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, _
                                                                         dMaxModuleAnalogPowerNeg12_0V, _
                                                                         dMinModuleAnalogPowerNeg12_0V, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)

                                    'Module temperatures
                                    lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") & "°C"
                                    ' The "00" format shows whole degrees with at least two
                                    ' digits: 7.6 shows as 08°C, 123 as 123°C and -3 as -03°C.
                                    lbl_FPGATemperatureValue.Text = Format(FriendClass_dFPGATemperatureValue, "00") & "°C"
                                    lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                                    ' Unlike the rail limits, the temperature limits come from
                                    ' FriendClass_ fields. Changing those fields changes the
                                    ' colouring on the next tick without touching this method.
                                    lbl_EnvironmentTemperatureValue.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, _
                                                                         FriendClass_dMaxEnvironmentTemperatureValue, _
                                                                         FriendClass_dMinEnvironmentTemperatureValue, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    lbl_FPGATemperatureValue.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue, _
                                                                         FriendClass_dMaxFPGATemperatureValue, _
                                                                         FriendClass_dMinFPGATemperatureValue, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)
                                    lbl_RegulatorTemperatureValue.BackColor = _
                                        mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, _
                                                                         FriendClass_dMaxRegulatorTemperatureValue, _
                                                                         FriendClass_dMinRegulatorTemperatureValue, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightCoral, _
                                                                         mod_Constants.ProjectWideConstants.cColorLightGreen)

                                    'Module HS_ADC values
                                    lbl_HsADC1Value1.Text = Format(FriendClass_dHS_ADC_Value(1), "0.00") & "V"
                                    ' The ADC labels read FriendClass_dHS_ADC_Value at indexes 1
                                    ' through 4, never 0, so that array needs at least five
                                    ' elements.
                                    lbl_HsADC1Value2.Text = Format(FriendClass_dHS_ADC_Value(2), "0.00") & "V"
                                    lbl_HsADC2Value1.Text = Format(FriendClass_dHS_ADC_Value(3), "0.00") & "V"
                                    lbl_HsADC2Value2.Text = Format(FriendClass_dHS_ADC_Value(4), "0.00") & "V"

                                    ' The comparator labels are found by name. For i = 0,
                                    ' Format(1, "0") gives "1", so the key is
                                    ' "lbl_ComparatorModulePosThresholdValue1"; i = 6 gives suffix
                                    ' 7. ControlCollection's string indexer searches only the
                                    ' direct children of TabEnvironmentData and returns Nothing
                                    ' when no name matches. The following .Text then throws a
                                    ' NullReferenceException, so all 28 labels must sit directly
                                    ' on that page under exactly these names.
                                    For i As Integer = 0 To 6
                                        'Module Positive threshold
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = _
                                                                               Format(FriendClass_strctComparatorModule(i).dPosAdjustedThresholdValue, "0.00") & "V"
                                        'Module Negative threshold
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = _
                                                                              Format(FriendClass_strctComparatorModule(i).dNegAdjustedThresholdValue, "0.00") & "V"
                                        'Last time measured module direct value
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = _
                                                                               Format(FriendClass_strctComparatorModule(i).dDirectMeasuredValue, "0.00") & "V"
                                        'Last time measured module filtered value
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = _
                                                                               Format(FriendClass_strctComparatorModule(i).dFilteredMeasuredValue, "0.00") & "V"

                                        ' The comparator labels are painted cColorLightGreen
                                        ' outright. No limit check is applied to them, unlike the
                                        ' rails and temperatures above.
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                                                                     mod_Constants.ProjectWideConstants.cColorLightGreen
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                                                                      mod_Constants.ProjectWideConstants.cColorLightGreen
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                                                                      mod_Constants.ProjectWideConstants.cColorLightGreen
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                                                                      mod_Constants.ProjectWideConstants.cColorLightGreen

                                    Next
                                Else
                                    'Module power levels
                                    lbl_ModuleDigitalPowerPos1_2V.Text = "---"
                                    ' Runs on every tick while the environment live view is off.
                                    ' It queues no reads and calls no decoding, and it rewrites
                                    ' the same placeholder text each time.
                                    lbl_ModuleDigitalPowerPos2_5V.Text = "---"
                                    lbl_ModuleDigitalPowerPos3_3V.Text = "---"
                                    lbl_ModuleDigitalPowerPos5_0V.Text = "---"
                                    lbl_ModuleDigitalPowerPos12_0V.Text = "---"
                                    lbl_ModuleAnalogPowerPos12_0V.Text = "---"
                                    lbl_ModuleAnalogPowerNeg12_0V.Text = "---"
                                    lbl_ModuleAnalogPowerPos2_75V.Text = "---"

                                    ' Coral here marks that no live value is being shown. All
                                    ' eight rail labels that receive text above also have their
                                    ' colour reset here.
                                    lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral

                                    'Module temperatures
                                    lbl_EnvironmentTemperatureValue.Text = "---"
                                    ' The temperatures get the same "---" placeholder as the
                                    ' rails.
                                    lbl_FPGATemperatureValue.Text = "---"
                                    lbl_RegulatorTemperatureValue.Text = "---"

                                    ' Temperature labels go coral together with their placeholder,
                                    ' matching the rail labels.
                                    lbl_EnvironmentTemperatureValue.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_FPGATemperatureValue.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    lbl_RegulatorTemperatureValue.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral

                                    ' The same name lookup as in the live branch, so the same rule
                                    ' applies: labels suffixed 1 to 7 must be direct children of
                                    ' TabEnvironmentData.
                                    For i As Integer = 0 To 6
                                        'Module Positive threshold
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = "---"
                                        'Module Negative threshold
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = "---"
                                        'Last time measured module direct value
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = "---"
                                        'Last time measured module filtered value
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = "---"

                                        ' In this branch the comparator labels are coloured coral,
                                        ' not green.
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                            mod_Constants.ProjectWideConstants.cColorLightCoral
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                            mod_Constants.ProjectWideConstants.cColorLightCoral
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                            mod_Constants.ProjectWideConstants.cColorLightCoral
                                        CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), System.Windows.Forms.Label).BackColor = _
                                            mod_Constants.ProjectWideConstants.cColorLightCoral

                                    Next
                                End If

                            ' Controller page: the method only queues two reads and updates no
                            ' control for this page.
                            Case TabControllerConfiguration.Name
                                ' No Else branch here, so with live view off the controller page's
                                ' labels are left exactly as they were.
                                If chk_ControllerLiveView.Checked = True Then
                                    'the routine will check automatically if the param must be read or not
                                    'define U4 and write request into parameters and sending buffer
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP079_Controller_Values", _
                                                                      "")
                                    ' Queued right after FSP079_Controller_Values in the same
                                    ' tick, so the two requests reach the send buffer in this
                                    ' order.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                      strctModulePosition.iUSINr, _
                                                                      strctModulePosition.iModuleNr, _
                                                                      "FSP089_Controller_Values", _
                                                                      "")
                                End If
                            ' Interlock page: it queues three reads, then passes per-interlock
                            ' values into InterlocklistControl row by row before one refresh.
                            Case TabInterlockConfiguration.Name
                                If Me.WindowState <> FormWindowState.Minimized Then
                                    ' The live-view flag for this page is read from the
                                    ' InterlocklistControl property, not from a checkbox on this
                                    ' form.
                                    If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                        ' The three reads below are queued in this fixed order on
                                        ' each live tick: FSP051_PotiValues,
                                        ' FSP004_ModuleInterlocks, then FSP005_InterlocksEnable.
                                        mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, _
                                                                  strctModulePosition.iModuleNr, _
                                                                  "FSP051_PotiValues", _
                                                                  "")

                                        mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, _
                                                                  strctModulePosition.iModuleNr, _
                                                                  "FSP004_ModuleInterlocks", _
                                                                  "")

                                        mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, _
                                                                  strctModulePosition.iModuleNr, _
                                                                  "FSP005_InterlocksEnable", _
                                                                  "")

                                        ' X runs from 0 through
                                        ' FriendClass_ciNumberOfModuleInterlocks inclusive, one
                                        ' more pass than that constant's value.
                                        ' FriendClass_strctInterlockData must have an element at
                                        ' that top index.
                                        For X = 0 To FriendClass_ciNumberOfModuleInterlocks
                                            Dim iComparatorNbr As Integer

                                            ' Interlocks come in pairs per comparator. An even X
                                            ' takes the positive threshold of comparator X / 2,
                                            ' and an odd X takes the negative threshold of
                                            ' comparator (X - 1) / 2. For X = 4, 4 / 2 gives 2.0,
                                            ' so comparator 2's positive threshold is used; for X
                                            ' = 5, (5 - 1) / 2 also gives 2.0, so comparator 2's
                                            ' negative threshold is used. An X above 15 matches
                                            ' neither case and leaves the property as it was last
                                            ' set.
                                            Select Case X
                                                ' The division yields a Double, but an even X
                                                ' divides exactly, so Convert.ToInt32 receives a
                                                ' whole number and no rounding takes place.
                                                Case 0, 2, 4, 6, 8, 10, 12, 14
                                                    'Set the positive threshold in the interlocklist
                                                    iComparatorNbr = Convert.ToInt32(X / 2)
                                                    InterlocklistControl.pdInterlockComparatorMeasuredActualValue = _
                                                         FriendClass_strctComparatorModule(iComparatorNbr).dPosAdjustedThresholdValue
                                                Case 1, 3, 5, 7, 9, 11, 13, 15
                                                    ' Subtracting 1 first makes the odd X even, so the
                                                    ' quotient is again exact. X = 15 gives 7, the
                                                    ' highest comparator index these cases reach.
                                                    iComparatorNbr = Convert.ToInt32((X - 1) / 2)
                                                    'Set the negative threshold in the interlocklist
                                                    InterlocklistControl.pdInterlockComparatorMeasuredActualValue = _
                                                       FriendClass_strctComparatorModule(iComparatorNbr).dNegAdjustedThresholdValue
                                            End Select
                                            ' These three flags, the comparator value set above
                                            ' and the index set below together make one row's
                                            ' input. All of them must be assigned before
                                            ' CopyInterlockActualValuesIntoInterlockList runs for
                                            ' this X.
                                            InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(X).bInterlockNotPending
                                            InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(X).bInterlockNotMemorized
                                            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(X).bInterlockArmedByHWJumperActualValue
                                            ' The index tells the control which row the values
                                            ' just set belong to. It equals X, the same index used
                                            ' into FriendClass_strctInterlockData.
                                            InterlocklistControl.piInterlockBitIndex = X
                                            ' Called once per X, after every property for that row
                                            ' has been assigned. Moving it earlier in the loop
                                            ' body would copy values left over from the previous
                                            ' X.
                                            InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                        Next
                                        ' Called once after all rows have been copied, rather than
                                        ' once per interlock.
                                        InterlocklistControl.RefreshInterlockList()
                                    End If
                                End If
                        End Select
                End If
            Else
                ' Skipped tick: the counter is a form field, so it carries over to the next tick
                ' and is compared against the current buffer fill percentage again.
                iSkipTimerExecutionCounter += 1
            End If
        End If

    End Sub
#End Region
End Class
End Namespace
