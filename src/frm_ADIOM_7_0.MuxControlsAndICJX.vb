' Fills the dropdown source lists of the module's multiplexer controls and turns the ICJX port
' settings from check boxes and nibble bit controls into register writes. Every command goes
' through mod_Events_WriteIntoUSBSendBuffer and is addressed by the USI and module numbers in
' strctModulePosition. SetICHausConfiguration is the shared path: the nibble mode boxes, the
' nibble bit controls, the LED box and the write button all end in it. It does nothing until
' bFormCompletelyLoaded is set. GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode builds the command
' byte that prefixes every value sent to FSP090_ICJX_Port_Configword, including the read requests
' of the input-port button. Other handlers keep the interlock name prefix, the parameter toggle
' and the calibration return-channel selection in step with the form.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Each list starts with Clear, so calling this again rebuilds the lists without duplicate
    ''' entries. An entry's position is the index it gets in its control, with "Disabled" or
    ''' "Disable" first at index 0. Inserting or reordering an entry shifts the index of every entry
    ''' after it.
    ''' </summary>
    Private Sub InitMuxControls()
        MuxControlSetValue1.pcboMuxItems.Clear()
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlSetValue1.pcboMuxItems.Add("Function Generator")
        MuxControlSetValue1.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlSetValue1.pcboMuxItems.Add("HSPort_receiving")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlSetValue1.pcboMuxItems.Add("Ctrl_1_PI_Part")

        ' The actual value lists repeat the set value lists entry for entry: 14 items at indexes 0
        ' to 13. For example, index 7 is HSPort_receiving in all four lists.
        MuxControlActualValue1.pcboMuxItems.Clear()
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlActualValue1.pcboMuxItems.Add("Function Generator")
        MuxControlActualValue1.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlActualValue1.pcboMuxItems.Add("HSPort_receiving")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlActualValue1.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlSetValue2.pcboMuxItems.Clear()
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetValue2.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlSetValue2.pcboMuxItems.Add("Function Generator")
        MuxControlSetValue2.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlSetValue2.pcboMuxItems.Add("HSPort_receiving")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlActualValue2.pcboMuxItems.Clear()
        MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlActualValue2.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlActualValue2.pcboMuxItems.Add("Function Generator")
        MuxControlActualValue2.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlActualValue2.pcboMuxItems.Add("HSPort_receiving")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlActualValue2.pcboMuxItems.Add("Ctrl_1_PI_Part")

        ' The adder lists have 11 items and keep "Unused" at index 4. From index 5 on the two
        ' lists differ: Adder1 lists controller 1 parts first and Adder2 lists controller 2 parts
        ' first. So index 5 is Ctrl_1_P_Part on Adder1 but Ctrl_2_P_Part on Adder2.
        MuxControlAdder1.pcboMuxItems.Clear()
        MuxControlAdder1.pcboMuxItems.Add("Disabled")
        MuxControlAdder1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder1.pcboMuxItems.Add("HSPort_receiving")
        MuxControlAdder1.pcboMuxItems.Add("Unused")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlAdder1.pcboMuxItems.Add("Ctrl_2_PI_Part")

        MuxControlAdder2.pcboMuxItems.Clear()
        MuxControlAdder2.pcboMuxItems.Add("Disabled")
        MuxControlAdder2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder2.pcboMuxItems.Add("HSPort_receiving")
        MuxControlAdder2.pcboMuxItems.Add("Unused")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlAdder2.pcboMuxItems.Add("Ctrl_1_PI_Part")

        ' The PWM list is the set value list with AdderSumOut appended at index 14, so indexes 0
        ' to 13 name the same sources here as in the set value lists.
        MuxControlPWM.pcboMuxItems.Clear()
        MuxControlPWM.pcboMuxItems.Add("Disabled")
        MuxControlPWM.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPWM.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPWM.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlPWM.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlPWM.pcboMuxItems.Add("Function Generator")
        MuxControlPWM.pcboMuxItems.Add("ADC_FAV_Result")
        MuxControlPWM.pcboMuxItems.Add("HSPort_receiving")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_2_PI_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlPWM.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlPWM.pcboMuxItems.Add("AdderSumOut")

        '..pre-ana-mux
        Dim ctrl_BaseName As String = HighSpeedReturnChannelPreMuxOut1.Name.Substring(0, HighSpeedReturnChannelPreMuxOut1.Name.Length - 1)
        ' The base name is the designer name of HighSpeedReturnChannelPreMuxOut1 with its last
        ' character removed, and each pass appends "1" or "2" to find that control by key. The
        ' string indexer of Controls searches only direct children of
        ' TabUSI_Highspeed_Configuration and returns Nothing for an unknown name, so renaming or
        ' moving either control makes the .pcboMuxItems access throw. Trimming one character only
        ' works while the suffix is a single digit.
        For iPreAnaMuxCtrlNumber As Integer = 1 To 2
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Clear()
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.1[19..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.2[19..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.3[19..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.4[19..0]")
            ' Indexes 5 to 8 repeat channels 1 to 4 of indexes 1 to 4 with the narrower bit range
            ' text, so the same channel appears at two indexes four apart.
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.1[5..0] & GND[13..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.2[5..0] & GND[13..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.3[5..0] & GND[13..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Multiplexed ADC Value Ch.4[5..0] & GND[13..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("ADC value [19..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Analog input value A (X4-Pin 1, 2)[15..0] & GND[3..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Analog input value B (X4-Pin 3, 4)[15..0] & GND[3..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Analog input value C (X4-Pin 5, 6)[15..0] & GND[3..0]")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iPreAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Analog input value D (X4-Pin 7, 8)[15..0] & GND[3..0]")
        Next

        '..out-mux
        ctrl_BaseName = HighspeedOutputMuxControl1.Name.Substring(0, HighspeedOutputMuxControl1.Name.Length - 1)
        ' This uses the same suffix lookup as the pre-multiplexer loop, this time based on the
        ' name of HighspeedOutputMuxControl1, to fill output mux controls 1 and 2.
        For iAnaMuxCtrlNumber As Integer = 1 To 2
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Clear()
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("HighSpeed transfer channel pre-multiplexer 1 output")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("HighSpeed transfer channel pre-multiplexer 2 output")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 1 set value")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 1 actual value")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 1 set value deviation")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-part")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 1 adder 1 sum output")
            ' "Disable" appears a second time here at index 8. The controller 1 entries sit at
            ' indexes 3 to 7 and the controller 2 entries at 9 to 12, and indexes 0 and 8 show the
            ' same text.
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 2 set value")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 2 actual value")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 2 set value deviation.")
            CType(TabUSI_Highspeed_Configuration.Controls(ctrl_BaseName & iAnaMuxCtrlNumber.ToString("0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-part")
        Next

        ' The DAC lists have 15 items each and differ mainly at indexes 3 and 4. DAC1 offers the
        ' controller set value muxes there, DAC2 the actual value muxes, DAC3 the multiplied
        ' deviations, and DAC4 the adder output and PWM mux. DAC1 and DAC2 also offer muxed ADC
        ' channels 1 and 3, 13-bit channels 1 and 2 and the controller 1 parts. DAC3 and DAC4
        ' offer channels 2 and 4, 13-bit channels 3 and 4 and the controller 2 parts.
        MuxControlDAC1.pcboMuxItems.Clear()
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_Setvalue_Mux")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_2_Setvalue_Mux")
        MuxControlDAC1.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC1.pcboMuxItems.Add("18Bit_ADC_Muxed_CH1")
        MuxControlDAC1.pcboMuxItems.Add("18Bit_ADC_Muxed_CH3")
        MuxControlDAC1.pcboMuxItems.Add("13Bit_ADC_CH1")
        MuxControlDAC1.pcboMuxItems.Add("13Bit_ADC_CH2")
        MuxControlDAC1.pcboMuxItems.Add("HSPort_receiving")
        MuxControlDAC1.pcboMuxItems.Add("Function Generator")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_Actvalue_Mux")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_2_Actvalue_Mux")
        MuxControlDAC2.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC2.pcboMuxItems.Add("18Bit_ADC_Muxed_CH1")
        MuxControlDAC2.pcboMuxItems.Add("18Bit_ADC_Muxed_CH3")
        MuxControlDAC2.pcboMuxItems.Add("13Bit_ADC_CH1")
        MuxControlDAC2.pcboMuxItems.Add("13Bit_ADC_CH2")
        MuxControlDAC2.pcboMuxItems.Add("HSPort_receiving")
        MuxControlDAC2.pcboMuxItems.Add("Function Generator")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_PI_Part")

        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC3.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_Multiplied_deviation")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_Multiplied_deviation")
        MuxControlDAC3.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC3.pcboMuxItems.Add("18Bit_ADC_Muxed_CH2")
        MuxControlDAC3.pcboMuxItems.Add("18Bit_ADC_Muxed_CH4")
        MuxControlDAC3.pcboMuxItems.Add("13Bit_ADC_CH3")
        MuxControlDAC3.pcboMuxItems.Add("13Bit_ADC_CH4")
        MuxControlDAC3.pcboMuxItems.Add("HSPort_receiving")
        MuxControlDAC3.pcboMuxItems.Add("Function Generator")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_2_PI_Part")

        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlDAC4.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_2_Adder_Out")
        MuxControlDAC4.pcboMuxItems.Add("PWM_Mux")
        MuxControlDAC4.pcboMuxItems.Add("18Bit_ADC_FAV_Result")
        MuxControlDAC4.pcboMuxItems.Add("18Bit_ADC_Muxed_CH2")
        MuxControlDAC4.pcboMuxItems.Add("18Bit_ADC_Muxed_CH4")
        MuxControlDAC4.pcboMuxItems.Add("13Bit_ADC_CH3")
        MuxControlDAC4.pcboMuxItems.Add("13Bit_ADC_CH4")
        MuxControlDAC4.pcboMuxItems.Add("HSPort_receiving")
        MuxControlDAC4.pcboMuxItems.Add("Function Generator")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_2_P_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_2_I_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_2_PI_Part")

        ' Only the four DAC controls get an explicit selection, index 0, which is "Disabled". The
        ' other mux controls filled above keep whatever selection they have.
        MuxControlDAC1.piMuxSelectedIndex = 0
        MuxControlDAC2.piMuxSelectedIndex = 0
        MuxControlDAC3.piMuxSelectedIndex = 0
        MuxControlDAC4.piMuxSelectedIndex = 0


    End Sub


    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The interlock name prefix is rebuilt on every text change: the module name, a space,
        ' then the USI and module numbers in hex with no separator. For example, "ADIOM" with USI
        ' 1 and module 10 gives "ADIOM 1A". strctModulePosition is read at the moment of the
        ' change, so the prefix only follows a later position change once the text changes again.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' A checked box shows light green and says the ADIOM configuration is added to the
        ' parameters. An unchecked box shows light yellow.
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADIOM configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADIOM configuration to parameters"
        End If
        ' The USI number, module number and new state go to frm_Main so it can recolour this
        ' module's direct-access tool strip item. Unlike the ICJX handlers, this handler has no
        ' bFormCompletelyLoaded check, so it also runs when the box is set during loading.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' One handler serves both the calibration event and the data measurement event. When
    ''' e.bBooleanArg is True it writes the fixed value "2199" to the return channel source mux.
    ''' Otherwise WriteUSIHighSpeedReturnChannelConfiguration writes the selection again from the
    ''' form, which the fixed value never changes.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_24Bits_evt_StartOrEndOfCalibrationDetected(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        If e.bBooleanArg Then
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_HighSpeed_ReturnChannel_SourceSelectionMux", "2199")
        Else
            WriteUSIHighSpeedReturnChannelConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' This handler serves all four nibble mode boxes. The last character of the sender's name (0
    ''' to 3) selects the ctr_ICJXIOBitsNibble control with the same digit, so the two names of each
    ''' pair must end in the same digit. A checked box means input and disables the bit control
    ''' through both pbUserEnable and Enabled; an unchecked box means output and leaves the bits
    ''' editable.
    ''' </summary>
    Private Sub BitBoxClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ICJXIOModeNibble0.CheckedChanged, chk_ICJXIOModeNibble1.CheckedChanged, chk_ICJXIOModeNibble2.CheckedChanged, chk_ICJXIOModeNibble3.CheckedChanged
        Dim lChkBox As CheckBox = CType(sender, CheckBox)
        ' Before loading completes, the colours, captions and bit controls are not updated and
        ' nothing is sent. The caption only matches the box after the first change once loading is
        ' done.
        If bFormCompletelyLoaded Then
            CType(TabIC_HAUS_Configuration.Controls("ctr_ICJXIOBitsNibble" & mod_Functions.mod_Functions_StringRight(lChkBox.Name, 1)), BitControl).pbUserEnable = Not lChkBox.Checked
            CType(TabIC_HAUS_Configuration.Controls("ctr_ICJXIOBitsNibble" & mod_Functions.mod_Functions_StringRight(lChkBox.Name, 1)), BitControl).Enabled = Not lChkBox.Checked
            If lChkBox.Checked Then
                lChkBox.BackColor = Color.LightGreen
                lChkBox.Text = "Port " & mod_Functions.mod_Functions_StringRight(lChkBox.Name, 1) & " = Input"
            Else
                lChkBox.BackColor = Color.LightCoral
                lChkBox.Text = "Port " & mod_Functions.mod_Functions_StringRight(lChkBox.Name, 1) & " = Output"
            End If
            ' The whole ICJX configuration is sent again, not only the nibble that changed.
            SetICHausConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' The LED box has no effect of its own. SetICHausConfiguration reads it when it builds the
    ''' register 14 value.
    ''' </summary>
    Private Sub chk_FlashingLEDs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_FlashingLEDs.CheckedChanged
        SetICHausConfiguration()
    End Sub

    ''' <summary>
    ''' Queues four writes to FSP090_ICJX_Port_Configword in fixed order, registers 22, 12, 24 and
    ''' 14, then calls SetADCMultiplexerConfiguartion. Each value is a command byte followed by hex
    ''' data. The read flag is always False here and the byte/word flag always True, while the mode
    ''' bit follows chk_ICJXRunsIndependently.
    ''' </summary>
    Friend Sub SetICHausConfiguration() Handles ctr_ICJXIOBitsNibble3.ControlChanged, ctr_ICJXIOBitsNibble0.ControlChanged, ctr_ICJXIOBitsNibble1.ControlChanged, ctr_ICJXIOBitsNibble2.ControlChanged, btn_WriteICJXConfiguartionIntoModuleRAM.Click
        Dim liIOConfigMask As Long = 0
        Dim lbRdnWrBit As Boolean = False
        Dim lbNbyteWord As Boolean = True
        ' Until loading completes nothing is queued, so events raised while the form sets its
        ' initial control values send no commands.
        If bFormCompletelyLoaded Then
            liIOConfigMask = 0
            ' An unchecked box (output) sets bit 3 within that nibble's position: 0x8000 for
            ' nibble 3, 0x800 for nibble 2, 0x80 for nibble 1 and 0x8 for nibble 0. For example,
            ' nibbles 1 and 3 as outputs give 0x8080, all outputs give 0x8888 and all inputs give
            ' 0.
            If Me.chk_ICJXIOModeNibble3.Checked = False Then liIOConfigMask = liIOConfigMask Or &H8000L '..conf. nibble as "output" if crtl. checkbox is false
            If Me.chk_ICJXIOModeNibble2.Checked = False Then liIOConfigMask = liIOConfigMask Or &H800L
            If Me.chk_ICJXIOModeNibble1.Checked = False Then liIOConfigMask = liIOConfigMask Or &H80L
            If Me.chk_ICJXIOModeNibble0.Checked = False Then liIOConfigMask = liIOConfigMask Or &H8L
            ' Register 22 is 0x16, so the command byte is 0x40 + 0x16 = 0x56 with mode off, or
            ' 0x76 with mode on.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(lbRdnWrBit, lbNbyteWord, Me.chk_ICJXRunsIndependently.Checked, 22) & mod_Convert_LongToHexString(liIOConfigMask, 4))
            ' Register 12 (0x0C, command 0x4C or 0x6C) gets one hex digit per nibble control, with
            ' nibble 3 leftmost. For example, values 1, 0, 15 and 3 for nibbles 3 down to 0 give
            ' the digits 1, 0, F, 3 in that order.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(lbRdnWrBit, lbNbyteWord, Me.chk_ICJXRunsIndependently.Checked, 12) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble3.piNibbleValue, 1) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble2.piNibbleValue, 1) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble1.piNibbleValue, 1) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble0.piNibbleValue, 1))

            '..setting interlock reset port as counter mode
            liIOConfigMask = 0
            liIOConfigMask = liIOConfigMask Or CLng(&H200)
            liIOConfigMask = liIOConfigMask Or CLng(&H800)

            ' The register address here is 24 = 0x18, so the
            ' command byte is "58". The data is "0A00", from the two bits set above.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(lbRdnWrBit, lbNbyteWord, Me.chk_ICJXRunsIndependently.Checked, 24) & mod_Convert_LongToHexString(liIOConfigMask, 4))
            ' Register 14 (0x0E, command 0x4E or 0x6E) gets all 16 bits set when flashing LEDs is
            ' checked, and 0 otherwise. &HFFFF without a suffix is an Integer literal, so the
            ' value is 65535, not -1.
            If chk_FlashingLEDs.Checked Then
                liIOConfigMask = &HFFFF
            Else
                liIOConfigMask = 0
            End If
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(lbRdnWrBit, lbNbyteWord, Me.chk_ICJXRunsIndependently.Checked, 14) & mod_Convert_LongToHexString(liIOConfigMask, 4))

            ' The ADC multiplexer configuration is written after the ICJX registers on every run,
            ' including runs caused by a single nibble edit.
            SetADCMultiplexerConfiguartion()

        End If
    End Sub

    ''' <summary>
    ''' Builds a two-digit hex command byte: bit 7 is the read flag, bit 6 is nByteWord, bit 5 is
    ''' Mode and bits 4 to 0 are the register address. The flags occupy bits 5 to 7 and the address
    ''' is at most 0x1F, so adding the address has the same effect as OR. For example, read, word,
    ''' mode off and register 22 give 0x80 + 0x40 + 0x16 = 0xD6.
    ''' </summary>
    Private Function GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(ByVal RDnWr As Boolean, ByVal nByteWord As Boolean, ByVal Mode As Boolean, ByVal RegisterAddress As Integer) As String
        Dim liBitData As Integer = 0
        If RDnWr Then liBitData = liBitData Or CInt(&H80S)
        If nByteWord Then liBitData = liBitData Or CInt(&H40S)
        If Mode Then liBitData = liBitData Or CInt(&H20S)
        ' An address above 31 is clamped to 31 without an error, so for example 40 and 31 produce
        ' the same command byte.
        If RegisterAddress <= &H1FS Then
            liBitData = liBitData + RegisterAddress
        Else
            liBitData = liBitData + &H1FS
        End If
        Return mod_Convert.mod_Convert_LongToHexString(liBitData, 2)
    End Function

    ''' <summary>
    ''' Queues two read pairs. Each pair is a WR of a read command (read and word flags set, data
    ''' "0000"), followed by an RD of FSP091_ICJX_RD_Data. The first pair reads register 22, the
    ''' same register SetICHausConfiguration writes the I/O mask into, and the second reads register
    ''' 0. The command bytes are 0xD6 and 0xC0 with mode off, or 0xF6 and 0xE0 with mode on. Each RD
    ''' is queued directly after the WR that names its register.
    ''' </summary>
    Private Sub btn_Read_IO_StageValuesFromInputPorts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Read_IO_StageValuesFromInputPorts.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(True, True, chk_ICJXRunsIndependently.Checked, 22) & "0000")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_ICJX_RD_Data", "")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(True, True, chk_ICJXRunsIndependently.Checked, 0) & "0000")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_ICJX_RD_Data", "")
    End Sub


End Class
End Namespace
