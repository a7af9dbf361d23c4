' Builds the write requests for the SCMII port A module and drives the form's live views. Button,
' Leave and checkbox handlers turn form fields into hex payloads with the mod_Convert helpers.
' They queue those payloads through mod_Events_WriteIntoUSBSendBuffer, addressed by the USI and
' module numbers in strctModulePosition. Timer_Tick queues read requests for the selected tab
' while that tab's live view is on. It then copies the values the decoder stored in the
' FriendClass_ fields onto labels and into InterlocklistControl. The checkbox handlers keep each
' box's colour and caption in step with its state, and the controller box also switches live view
' on the controller diagram controls.
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Also fires when Checked is set in Form_Load or from a loaded configuration, so the colour, the
    ''' caption and the main form entry of this module follow the stored state.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add SCMII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add SCMII configuration to parameters"
        End If
        ' Passes the module's USI and module numbers with the new state so the main form can
        ' recolour this module's direct-access menu entry; it runs on every change, including
        ' those made by code.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so the interlock list always holds the prefix for the current
    ''' module name.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, then the USI and module numbers in hex without
        ' padding. Example: name "SCM", USI 10 and module 3 give "SCM A3".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Private Sub btn_WriteConfigurationIntoModuelRAM_Click() Handles btn_WriteConfigurationIntoModuelRAM.Click
        SendModuleParameters(False)
    End Sub

    Private Sub btn_WriteDACConfigurationIntoModuelRAM_Click() Handles btn_WriteDACConfigurationIntoModuelRAM.Click
        ' Sends only the DAC multiplexer and DAC gain and offset settings (FSP110 and FSP111)
        ' through SET_DAC_DATA, not the other module parameters.
        SET_DAC_DATA()
    End Sub

#Region " Timer function to poll the FSP050 to 053, 004 and 005 to show ActualValues"
    ''' <summary>
    ''' On each tick, queues read requests for the selected tab's module data and shows what the
    ''' decoder (mod_USIDecoder_SCMII) last stored, as the SCMIII forms do.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

        ' Polling stops while the device is closed, while MFU flash programming runs and while
        ' parameters are being written into the USB send buffer, so no read requests get queued
        ' among those writes.
        If ProjectWideVariables.bFT_DeviceOpen And _
            Not FriendGlobal_bMFUFlashProgrammingActive And _
           Not (ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer) Then
            ' Polls are throttled by how full the USB send buffer is.
            If Not (iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent) Then
                ' Reached only once the skip counter has caught up with the buffer fill
                ' percentage. Example: with the buffer 30 % full, 30 ticks are skipped and the
                ' 31st polls; at 0 % every tick polls.
                iSkipTimerExecutionCounter = 0
                'If the form is minimized or not in the foreground exit
                If (Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And _
                    CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536)) Then

                    ' Reached only while the form is not minimized, is the active window and the
                    ' module's attribute value has bit 16 (65536) set. The selected tab alone then
                    ' decides what is polled; tabs not listed here queue nothing and change no
                    ' labels.
                    Select Case Me.Tab_Control_Select.SelectedTab.Name

                        Case TabEnvironmentData.Name
                            If chk_EnvironmentLiveView.Checked = True Then
                                ' These five reads are only queued here. The labels below are
                                ' filled from the stored fields at once, so they show the latest
                                ' values already decoded, not the answers to these requests.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")

                                'Module power levels
                                lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos2_75V.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") & "V"

                                ' Each label is coloured by mod_Functions_CheckValueSetColor from
                                ' its value and its dMax/dMin pair, with coral and green as the
                                ' two colours. The power rail limits are form fields, while the
                                ' temperature limits are FriendClass_ fields.
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                                ' Temperatures are rounded to whole degrees and padded to two
                                ' digits: 7.6 shows as "08°C", 25.4 as "25°C".
                                lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") & "°C"
                                lbl_FPGATemperatureValue.Text = Format(FriendClass_dFPGATemperatureValue, "00") & "°C"
                                lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue, FriendClass_dMaxFPGATemperatureValue, FriendClass_dMinFPGATemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                                lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, FriendClass_dMaxRegulatorTemperatureValue, FriendClass_dMinRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                                ' Comparators 1 to 8, one row of four labels each.
                                For i As Integer = 0 To 7
                                    ' Labels are looked up by name in TabEnvironmentData.Controls,
                                    ' so each one must sit directly on that tab under that exact
                                    ' name. A missing label makes the lookup return Nothing and
                                    ' the .Text assignment throw. The index i runs 0 to 7 into
                                    ' FriendClass_strctComparatorModule while the name suffix runs
                                    ' 1 to 8.
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = Format(FriendClass_strctComparatorModule(i).dPosAdjustedThresholdValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = Format(FriendClass_strctComparatorModule(i).dNegAdjustedThresholdValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = Format(FriendClass_strctComparatorModule(i).dDirectMeasuredValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), System.Windows.Forms.Label).Text = Format(FriendClass_strctComparatorModule(i).dFilteredMeasuredValue, "0.00") & "V"
                                Next
                            Else
                                ' With live view off, no reads are queued and the power and
                                ' temperature labels show "---".
                                lbl_ModuleDigitalPowerPos1_2V.Text = "---"
                                lbl_ModuleDigitalPowerPos2_5V.Text = "---"
                                lbl_ModuleDigitalPowerPos3_3V.Text = "---"
                                lbl_ModuleDigitalPowerPos5_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos12_0V.Text = "---"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos2_75V.Text = "---"
                                lbl_EnvironmentTemperatureValue.Text = "---"
                                lbl_FPGATemperatureValue.Text = "---"
                                lbl_RegulatorTemperatureValue.Text = "---"
                            End If

                        Case TabPControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked = True Then
                                ' Only queues reads of both controllers' values; nothing on this
                                ' tab is displayed by the timer itself.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                            End If

                        Case TabInterlockConfiguration.Name
                            ' The interlock tab's live-view state comes from the list control, not
                            ' from a checkbox on this form.
                            If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")

                                ' Bits 0 to 15 are the comparators, positive threshold on even bits and
                                ' negative on odd bits.
                                For X As Integer = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
                                    ' X \ 2 picks the comparator: X = 5 gives index 2 (the third
                                    ' comparator) and, being odd, its negative threshold value; X
                                    ' = 4 gives the same comparator's positive one.
                                    If X < 16 Then
                                        If X Mod 2 = 0 Then
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(X \ 2).dPosAdjustedThresholdValue
                                        Else
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(X \ 2).dNegAdjustedThresholdValue
                                        End If
                                    End If
                                    ' The states are set first, then piInterlockBitIndex, then the
                                    ' copy call, so each call finds the values and the bit index
                                    ' of the same interlock together.
                                    InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(X).bInterlockNotPending
                                    InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(X).bInterlockNotMemorized
                                    InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(X).bInterlockArmedByHWJumperActualValue
                                    InterlocklistControl.piInterlockBitIndex = X
                                    InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                Next
                                ' Redraws the list once, after all
                                ' FriendClass_ciNumberOfModuleInterlocks bits have been copied,
                                ' not once per bit.
                                InterlocklistControl.RefreshInterlockList()
                            End If
                    End Select
                End If
            Else
                iSkipTimerExecutionCounter += 1
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    '''  Check Toggle Live view checkbox
    ''' </summary>
    ''' <remarks>Enabled/Disable Live view of all controller Controls.</remarks>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        'Change backColor if checked properly
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen

            chk_ControllerLiveView.Text = "Live View Enabled"

            'As in parameterarray which is unknown at this level, put every control and their live view here

            MuxControlController1SetValue.pbLiveViewEnabled = True
            ' Twenty controller diagram controls get this flag. A control added to the diagram has
            ' to go into both branches and into the chk_ExpandControl_DoWork list below, or it
            ' will not follow the checkbox.
            MuxControlController1ActualValue.pbLiveViewEnabled = True

            MuxControlController2SetValue.pbLiveViewEnabled = True
            MuxControlController2ActualValue.pbLiveViewEnabled = True

            DifferenceMultiplierController1.pbLiveViewEnabled = True
            DifferenceMultiplierController2.pbLiveViewEnabled = True

            PiController1Control.pbLiveViewEnabled = True
            PiController2Control.pbLiveViewEnabled = True

            MuxControlController1Adder1Mux1.pbLiveViewEnabled = True
            MuxControlController1Adder1Mux2.pbLiveViewEnabled = True
            MuxControlController1Adder2Mux1.pbLiveViewEnabled = True
            MuxControlController1Adder2Mux2.pbLiveViewEnabled = True

            MuxControlController2Adder1Mux1.pbLiveViewEnabled = True
            MuxControlController2Adder1Mux2.pbLiveViewEnabled = True
            MuxControlController2Adder2Mux1.pbLiveViewEnabled = True
            MuxControlController2Adder2Mux2.pbLiveViewEnabled = True

            Adder1Controller1Control.pbLiveViewEnabled = True
            Adder2Controller1Control.pbLiveViewEnabled = True

            Adder1Controller2Control.pbLiveViewEnabled = True
            Adder2Controller2Control.pbLiveViewEnabled = True

        Else
            ' Clears the live-view flag on the same twenty controls that the checked branch sets.
            chk_ControllerLiveView.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            MuxControlController1SetValue.pbLiveViewEnabled = False
            MuxControlController1ActualValue.pbLiveViewEnabled = False

            MuxControlController2SetValue.pbLiveViewEnabled = False
            MuxControlController2ActualValue.pbLiveViewEnabled = False

            DifferenceMultiplierController1.pbLiveViewEnabled = False
            DifferenceMultiplierController2.pbLiveViewEnabled = False

            PiController1Control.pbLiveViewEnabled = False
            PiController2Control.pbLiveViewEnabled = False

            MuxControlController1Adder1Mux1.pbLiveViewEnabled = False
            MuxControlController1Adder1Mux2.pbLiveViewEnabled = False
            MuxControlController1Adder2Mux1.pbLiveViewEnabled = False
            MuxControlController1Adder2Mux2.pbLiveViewEnabled = False

            MuxControlController2Adder1Mux1.pbLiveViewEnabled = False
            MuxControlController2Adder1Mux2.pbLiveViewEnabled = False
            MuxControlController2Adder2Mux1.pbLiveViewEnabled = False
            MuxControlController2Adder2Mux2.pbLiveViewEnabled = False

            Adder1Controller1Control.pbLiveViewEnabled = False
            Adder2Controller1Control.pbLiveViewEnabled = False

            Adder1Controller2Control.pbLiveViewEnabled = False
            Adder2Controller2Control.pbLiveViewEnabled = False

            chk_ControllerLiveView.Text = "Live View Disabled"
        End If

        'expand = show value view
        MuxControlController1SetValue.chk_ExpandControl_DoWork()
        ' Runs in both states, after the flags are set, so each control redoes its expand work
        ' with its new live-view flag.
        MuxControlController1ActualValue.chk_ExpandControl_DoWork()

        MuxControlController2SetValue.chk_ExpandControl_DoWork()
        MuxControlController2ActualValue.chk_ExpandControl_DoWork()

        DifferenceMultiplierController1.chk_ExpandControl_DoWork()
        DifferenceMultiplierController2.chk_ExpandControl_DoWork()

        PiController1Control.chk_ExpandControl_DoWork()
        PiController2Control.chk_ExpandControl_DoWork()

        MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()
        MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()
        MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()
        MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()

        MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()
        MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()
        MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()
        MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()

        Adder1Controller1Control.chk_ExpandControl_DoWork()
        Adder2Controller1Control.chk_ExpandControl_DoWork()

        Adder1Controller2Control.chk_ExpandControl_DoWork()
        Adder2Controller2Control.chk_ExpandControl_DoWork()

    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, _
                                                       ByVal e As System.EventArgs) _
                 Handles chk_EnvironmentLiveView.CheckedChanged
        ' DirectCast holds because this handler is wired only to chk_EnvironmentLiveView. Only
        ' colour and caption change here; Timer_Tick reads Checked on each tick.
        With DirectCast(sender, CheckBox)
            If .Checked Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If
        End With
    End Sub

    Private Sub btn_WriteSetValueA_Click() Handles btn_SendSetValueA.Click

        ' Runs the Leave check first so the text is checked and reformatted before it is
        ' converted. Until bFormCompletelyLoaded is set, that check does nothing and the text is
        ' sent as typed.
        Set_Value_X_Leave(tbo_SetValueA, Nothing)

        ' Converted with the same arguments the DAC offsets use in SET_DAC_DATA: 6, 11, -11, 32
        ' and a step of 5.122274161577754E-09. That step equals the 22/(2^32 - 1) written out
        ' there.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    Private Sub SEND_tbo_SetValueB_Click() Handles btn_SendSetValueB.Click

        ' Same check-then-send sequence as set value A, written to FSP031_SetValue_B.
        Set_Value_X_Leave(tbo_SetValueB, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    Private Sub SEND_tbo_SetValueC_Click() Handles btn_SendSetValueC.Click

        ' Same sequence again for the third set value, written to FSP032_SetValue_C.
        Set_Value_X_Leave(tbo_SetValueC, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    Private Sub SEND_tbo_SetValueD_Click() Handles btn_SendSetValueD.Click

        ' Same sequence for the fourth set value, written to FSP033_SetValue_D.
        Set_Value_X_Leave(tbo_SetValueD, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), _
                                                                            6, _
                                                                            11, _
                                                                            -11, _
                                                                            32, _
                                                                            5.122274161577754E-09))

    End Sub

    Private Sub Set_Value_X_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueD.Leave, tbo_SetValueC.Leave, tbo_SetValueA.Leave, tbo_SetValueB.Leave

        ' Guarded by bFormCompletelyLoaded, so Leave events and direct calls during form loading
        ' leave the text untouched.
        If bFormCompletelyLoaded Then

            With CType(sender, TextBox)

                ' Checks the text against the limits 11 and -11 and writes back the helper's
                ' result, formatted as "0.00" with unit "V". The message start, the textbox name
                ' and False are passed on to the helper.
                .Text = mod_Strings_CheckAndFormatValue(.Text, _
                                                        11, _
                                                        -11, _
                                                        "The set value must not", _
                                                        "V", _
                                                        "0.00", _
                                                        .Name, _
                                                        False)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Packs three interlock bit numbers into one write, two hex digits each, in the order main
    ''' contactor, PSS, external controller lock. Each number passes through
    ''' mod_Functions_CheckSmallerZero before conversion.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP064_InterlockSelectMUX", _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' The three Long accumulators start at 0, as VB locals do, and gather one term per
        ' interlock bit in the loop below.
        Dim liDoNotCaptureInterlock As Long
        Dim liCaptureMemorizedInterlock As Long
        Dim liInterlockConditionallyEnabled As Long


        ' Walks interlock bits 0 to 31. piInterlockBitIndex must be set before
        ' ReadInterlockDataFromInterlockList, so the pb properties read next hold that bit's
        ' settings.
        For liIndex As Integer = 0 To 31
            InterlocklistControl.piInterlockBitIndex = liIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The do-not-capture and memorized masks add GenerateBitValue of the negated capture
            ' flags, while the conditional-enable mask adds it of the flag itself. Each mask is
            ' the sum of the values for indexes 0 to 31.
            liDoNotCaptureInterlock = liDoNotCaptureInterlock + mod_Functions_GenerateBitValue(liIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            liCaptureMemorizedInterlock = liCaptureMemorizedInterlock + mod_Functions_GenerateBitValue(liIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            liInterlockConditionallyEnabled = liInterlockConditionallyEnabled + mod_Functions_GenerateBitValue(liIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next


        ' Sent as three 8-hex-digit fields in the order conditionally enabled, memorized,
        ' do-not-capture.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP011_ModuleInterlocksMask_n", _
                                         mod_Convert_LongToHexString(liInterlockConditionallyEnabled, 8) & _
                                         mod_Convert_LongToHexString(liCaptureMemorizedInterlock, 8) & _
                                         mod_Convert_LongToHexString(liDoNotCaptureInterlock, 8))

    End Sub

    Friend Sub SET_DAC_DATA()
        Dim liInvertedDACs As Long

        ' Bit positions 0 to 3 of the inversion field belong to DAC1 to DAC4.
        liInvertedDACs = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)


        ' FSP110 payload: the inversion field in two hex digits, then the multiplexer selections
        ' running from DAC4 down to DAC1.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                       "FSP110_DACxSourceSelectionMultiplexer", _
                                        mod_Convert_LongToHexString(liInvertedDACs, 2) & _
                                        MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' FSP111 also runs from DAC4 down to DAC1, each DAC as gain then offset. The gain is
        ' scaled by 2^22 and rounded by CLng: 1.0 gives 4194304 (400000 hex), 1.5 gives 6291456
        ' (600000 hex), and six hex digits hold gains below 4.0. Offsets use the step 22/(2^32 -
        ' 1).
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                        strctModulePosition.iUSINr, _
                                        strctModulePosition.iModuleNr, _
                                        "FSP111_DACGain_Offset", _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)) & _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)) & _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)) & _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)))


    End Sub

    Private Sub PrepareForReset_Click(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles btn_PrepareForReset.Click
        ' Only a Yes answer sends the command; any other result queues nothing.
        If ShowMessage.ShowMessage.ShowMsg("Are you sure you want to prepare the module for Reset", ShowMessage.ShowMsgButtons.YesNo, "Prepare for reset", ShowMessage.ShowMsgImage.Question) = Windows.Forms.DialogResult.Yes Then
            frm_SCMIIPortA_ExecutePrepareForReset()
        End If

    End Sub

    ''' <summary>
    ''' Friend and without a dialog, so other callers send the command with no confirmation. It
    ''' writes the fixed payload "5000" to FSP010_ModuleCommands_Slave.
    ''' </summary>
    Friend Sub frm_SCMIIPortA_ExecutePrepareForReset()

        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                              strctModulePosition.iUSINr, _
                                              strctModulePosition.iModuleNr, _
                                              "FSP010_ModuleCommands_Slave", _
                                              "5000")

    End Sub


    Private Sub SourceThreePhaseSync_CheckedChanged(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles chk_SourceThreePhaseSync.CheckedChanged
        ' Checked means internal sync and shows coral; unchecked means external sync and shows
        ' green, the reverse of the live-view boxes.
        If chk_SourceThreePhaseSync.Checked Then
            With chk_SourceThreePhaseSync
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Internal Three-Phase-Sync"
            End With
        Else
            With chk_SourceThreePhaseSync
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "External Three-Phase-Sync"
            End With
        End If
    End Sub

End Class
End Namespace
