Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_1
    Inherits System.Windows.Forms.Form

#Region "Control set-up, module name, add configuration, calibration events (after frm_ADIOMII_7_2)"

    ''' <summary>
    ''' Fills every selector on the form and resets it to index 0. Entries are chosen by position,
    ''' so the order of the Add calls fixes the index of each entry, and "Disable" is index 0 in
    ''' every list.
    ''' </summary>
    Private Sub InitAllControls()
        Dim cHighSpeedReturnChannelPreMuxOut                        As String
        Dim idx                                                     As Integer
        'cHighSpeedReturnChannelPreMuxOut
        'preparation of all "All highspeed return channels pre" multiplexers
        cHighSpeedReturnChannelPreMuxOut = HighSpeedReturnChannelPreMuxOut1.Name.Substring(0, HighSpeedReturnChannelPreMuxOut1.Name.Length - 1)
        ' The name is the template plus one digit, e.g. "HighSpeedReturnChannelPreMuxOut" & "3".
        ' This works only while the template control's name ends in exactly one digit and the loop
        ' stays below 10.
        For idx = 1 To 4
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Main ADC Averaged Value")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value A")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value B")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value C")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value D")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Main ADC Value")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).piMuxSelectedIndex = 0
        Next idx
        'Action "Highspeed Output  Mux 1" : Assign "ADC Mux A Up"
        HighspeedOutputMuxControl1.pcboMuxItems.Clear()
        ' Output muxes 1, 3 and 5 carry "Up" lists of 12 entries (0 to 11). Index 1 is the mux's
        ' own ADC Mux channel, and indices 9 to 11 hold the other three ADC Mux channels.
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux A Up") 'Index "1"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Highspeed Input A Up") 'Index "2"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Highspeed Input B Up") 'Index "3"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Highspeed Input C Up") 'Index "4"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("C1 P Part Up") 'Index "5"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("C1 I Part Up") 'Index "6"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("C1 PI Part Up") 'Index "7"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Function Gen Up") 'Index "8"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux B Up") 'Index "9"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux C Up") 'Index "10"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux D Up") 'Index "11"
        ' The output muxes hide both the expand button and the inverted output checkbox, unlike
        ' the DAC selectors, which show the inverted checkbox.
        HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl1.pbchk_ExpandControl = False
        HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl1.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 2" : Assign "ADC Mux A Dw"
        HighspeedOutputMuxControl2.pcboMuxItems.Clear()
        ' Output muxes 2, 4 and 6 carry 16 entries (0 to 15). Indices 1 to 8 are the "Dw"
        ' counterparts of the "Up" list, and 9 to 15 add "Up" sources.
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC Mux A Dw") 'Index "1"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input A Dw") 'Index "2"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input B Dw") 'Index "3"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input C Dw") 'Index "4"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 P Part Dw") 'Index "5"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 I Part Dw") 'Index "6"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 PI Part Dw") 'Index "7"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Function Gen Dw") 'Index "8"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input A Up") 'Index "9"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input B Up") 'Index "10"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input C Up") 'Index "11"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC Mux A Up") 'Index "12"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 P Part Up") 'Index "13"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 I Part Up") 'Index "14"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 PI Part Up") 'Index "15"
        HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl2.pbchk_ExpandControl = False
        HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl2.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 3" : Assign "ADC Mux B Up"
        HighspeedOutputMuxControl3.pcboMuxItems.Clear()
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux B Up") 'Index "1"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Input A Up") 'Index "2"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Input B Up") 'Index "3"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Input C Up") 'Index "4"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("C1 P Part Up") 'Index "5"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("C1 I Part Up") 'Index "6"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("C1 PI Part Up") 'Index "7"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Function Gen Up") 'Index "8"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux A Up") 'Index "9"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux C Up") 'Index "10"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux D Up") 'Index "11"
        HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl3.pbchk_ExpandControl = False
        HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl3.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 4" : Assign "ADC Mux B Dw"
        HighspeedOutputMuxControl4.pcboMuxItems.Clear()
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC Mux B Dw") 'Index "1"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input A Dw") 'Index "2"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input B Dw") 'Index "3"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input C Dw") 'Index "4"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 P Part Dw") 'Index "5"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 I Part Dw") 'Index "6"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 PI Part Dw") 'Index "7"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Function Gen Dw") 'Index "8"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input A Up") 'Index "9"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input B Up") 'Index "10"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input C Up") 'Index "11"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC Mux B Up") 'Index "12"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 P Part Up") 'Index "13"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 I Part Up") 'Index "14"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 PI Part Up") 'Index "15"
        HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl4.pbchk_ExpandControl = False
        HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl4.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 5" : Assign "ADC Mux C Up"
        HighspeedOutputMuxControl5.pcboMuxItems.Clear()
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux C Up") 'Index "1"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Highspeed Input A Up") 'Index "2"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Highspeed Input B Up") 'Index "3"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Highspeed Input C Up") 'Index "4"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("C1 P Part Up") 'Index "5"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("C1 I Part Up") 'Index "6"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("C1 PI Part Up") 'Index "7"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Function Gen Up") 'Index "8"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux A Up") 'Index "9"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux B Up") 'Index "10"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux D Up") 'Index "11"
        HighspeedOutputMuxControl5.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl5.pbchk_ExpandControl = False
        HighspeedOutputMuxControl5.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl5.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 6" : Assign "ADC Mux C Dw"
        HighspeedOutputMuxControl6.pcboMuxItems.Clear()
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("ADC Mux C Dw") 'Index "1"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input A Dw") 'Index "2"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input B Dw") 'Index "3"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input C Dw") 'Index "4"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 P Part Dw") 'Index "5"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 I Part Dw") 'Index "6"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 PI Part Dw") 'Index "7"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Function Gen Dw") 'Index "8"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input A Up") 'Index "9"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input B Up") 'Index "10"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input C Up") 'Index "11"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("ADC Mux C Up") 'Index "12"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 P Part Up") 'Index "13"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 I Part Up") 'Index "14"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 PI Part Up") 'Index "15"
        HighspeedOutputMuxControl6.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl6.pbchk_ExpandControl = False
        HighspeedOutputMuxControl6.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl6.piMuxSelectedIndex = 0 ' represents "Disable
        'preparation of all "Highspeed Input A"  multiplexers
        cHighSpeedReturnChannelPreMuxOut = MuxControl_HighspeedInput_1.Name.Substring(0, MuxControl_HighspeedInput_1.Name.Length - 1)
        ' The same variable now holds the template "MuxControl_HighspeedInput_". Three selectors,
        ' _1 to _3, are filled, matching the three "Highspeed Input A/B/C" entries offered
        ' elsewhere.
        For idx = 1 To 3
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            ' Each USI gets three entries in a fixed order (20b, Up 14b, Dw 14b), so index = 1 + 3
            ' * (USI - 1) + position. For example, "HS USI 2 (BKP) Up 14b" is 1 + 3 + 1 = 5.
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 1 (BKP) 20b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 1 (BKP) Up 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 1 (BKP) Dw 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 2 (BKP) 20b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 2 (BKP) Up 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 2 (BKP) Dw 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 3 (FP) 20b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 3 (FP) Up 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 3 (FP) Dw 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).piMuxSelectedIndex = 0
        Next idx
        'preparation of all "DAC" multiplexers
        'cHighSpeedReturnChannelPreMuxOut holds the name of the "DAC" multiplexers
        cHighSpeedReturnChannelPreMuxOut = MuxControlDAC1.Name.Substring(0, MuxControlDAC1.Name.Length - 1)
        ' The DAC selectors sit on TabController_Configuration, not on the high speed tab. The
        ' names are "MuxControlDAC" followed by 1 to 4.
        For idx = 1 To 4
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            ' The DAC list has 16 entries and only set values A and B. The same source has a
            ' different index here than in the controller lists.
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("FSP_030_SetValue_A")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("FSP_031_SetValue_B")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller_1_Difference")

            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Main ADC Averaged Value")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value A")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value B")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value C")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value D")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Function Generator")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Highspeed Input A")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Highspeed Input B")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Highspeed Input C")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("C1 P Part")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("C1 I Part")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("C1 PI Part")

            ' Only the DAC selectors offer an inverted output; the expand button stays hidden for
            ' them.
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pbInvertedOutputCheckBoxVisible = True
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pbExpandControlButtonVisible = False
            'Index piMuxSelectedIndex represents "Disable "
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).piMuxSelectedIndex = 0
            ' Called after the selection is reset to 0 for each DAC selector, so the reset
            ' selection is what it works on.
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
        Next

    End Sub

    ''' <summary>
    ''' The interlock name prefix is the module name, a space, then the USI number and the module
    ''' number in uppercase hex without padding.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_ModuleName.TextChanged
        'Definition of the PreFix in InterlockList user control
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Green background with the "Add" text when checked, yellow with the "Do not add" text when
    ''' unchecked.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        'This checkbox indicates if the current module configuration has to be added into the USI parameter text
        'file on the hard disk drive
        'The status (checked / unchecked) influences the background color and the text of the checkbox control
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADIOM configuration to parameters"

        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADIOM configuration to parameters"
        End If
        'In the Main form, the back color of the related menu item is changed to indicate the "AddConfigurationToParametersstatus"
        'change of this user control to the user 
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' One handler serves both the calibration and the data measurement start/end events.
    ''' e.bBooleanArg True means start, False means end.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_uc_StartOrEndOf_xxx_Detected(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles _
        UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, _
        UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        'The Handle option of this event procedure indicates which USER control, which custom events are handled in this event procedure.
        'The name of the handled event of the USER control ("UserControl_ADCCalibration.evt_uc_xxx" must be present in all available VI combination

        If e.bBooleanArg = True Then
            'a calibration process for the ADC module is going to start. Activate the ADC calibration setup for the complete ADIOM version 4
            'the constant value is FSP074_HighSpeed_ReturnChannel_SourceSelectionMux = 0000110001b"
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_HighSpeed_ReturnChannel_SourceSelectionMux", "0000110001")
        Else
            'the normal configuration have to be written into the module
            'Restore the configuration to fulfill the requirements when the ADC Calibration usercontrol is "Stopped"
            WriteUSIHighSpeedReturnChannelConfiguration()
        End If
    End Sub

#End Region

#Region "Interlock list (after frm_ADIOMII_7_0)"

    ''' <summary>
    ''' Builds the 32 interlock entries in bit order: 0 to 11 digital, 12 main contactor closed
    ''' failure, 13 unused, 14 to 23 ADC comparators, 24 to 26 USI highspeed, 27 to 31 unused. The
    ''' names of the unused bits assume this order, and WriteFSP011 walks indexes 0 to 31.
    ''' </summary>
    Private Sub InitInterlockListControl()
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.piMaxNumberOfTripLines = 1
        ' The model checkbox is hidden and set True, so the user cannot switch WriteFSP011 to the
        ' two-word branch from this control.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False

        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        Dim i As Integer = 0
        ' Every property is set before each AddNewInterlockToAllLists call, so no entry depends on
        ' values left by the previous one; keep that when adding entries.
        For i = 0 To 11
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Digital Interlock " & (i + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Main contactor closed failure
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = "Main Contactor Closed Failure"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True

        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        ' Only this entry is conditionally enabled, so bit 12 is the only bit set in the
        ' conditional-enable mask by default.
        InterlocklistControl.pbInterlockConditionallyEnabled = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Unused bit 13
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit 13"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False

        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()


        'ADC comparator interlocks
        Dim ilADCCounter As Integer = 1
        ' Even bits are negative and odd bits positive comparators. Bits 14 and 15 are the main
        ' ADC (type 1); bits 16 to 23 are generic ADCs 01 to 04 (type 6), one negative/positive
        ' pair each.
        For i = 14 To 23
            If i <= 15 Then
                InterlocklistControl.piInterlockType = 1
            Else
                InterlocklistControl.piInterlockType = 6
            End If

            If i Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                If i = 14 Then
                    InterlocklistControl.psInterlockName = "Main ADC neg. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = -11
                Else
                    InterlocklistControl.psInterlockName = "Generic ADC " & ilADCCounter.ToString("00") & " neg. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = cdMinDACOffsetValue
                End If
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                If i = 15 Then
                    InterlocklistControl.psInterlockName = "Main ADC pos. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.4
                Else
                    InterlocklistControl.psInterlockName = "Generic ADC " & ilADCCounter.ToString("00") & " pos. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
                    ' The counter advances only after a positive generic entry, so each pair
                    ' shares a number: 16/17 are ADC 01, 22/23 are ADC 04. The negative entry must
                    ' stay before the positive one.
                    ilADCCounter += 1
                End If
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If

            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            ' Unlike the other entries, the comparators start with the not-pending and
            ' not-memorized flags False.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        'USI highspeed interlocks
        Dim ilUSI As Integer
        For ilUSI = 24 To 26
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "USI Highspeed " & (ilUSI - 24 + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            ' Only USI Highspeed 01 (bit 24) is captured; bits 25 and 26 end up set in the pending
            ' and memorized masks.
            If ilUSI > 24 Then
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
            Else
                InterlocklistControl.pbCapturePendingInterlock = True
                InterlocklistControl.pbCaptureMemorizedInterlock = True
            End If

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        For i = 27 To 31
            InterlocklistControl.piInterlockType = 0
            ' Names run "Unused Bit 27" to "Unused Bit 31", matching the bit index.
            InterlocklistControl.psInterlockName = "Unused Bit " & (i).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

    End Sub

    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' Int64 keeps the sums from overflowing: a mask with bits 13 and 25 to 31 set reaches
        ' &HFE002000 = 4,278,198,272, above Int32.MaxValue.
        Dim ilFSP011_Value0 As Int64
        Dim ilFSP011_Value4 As Int64
        Dim ilFSP011_Value8 As Int64
        Dim iLoop As Integer

        ilFSP011_Value0 = 0
        ilFSP011_Value4 = 0
        ilFSP011_Value8 = 0

        For iLoop = 0 To 31
            ' The bit index is set before each read so that the properties used below belong to
            ' bit iLoop.
            InterlocklistControl.piInterlockBitIndex = iLoop
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The pending and memorized masks are inverted: a bit is set where the entry is not
            ' captured. With the list as built in InitInterlockListControl, bits 13, 25, 26 and 27
            ' to 31 are uncaptured, so Value0 and Value4 both come to &HFE002000.
            ilFSP011_Value0 = ilFSP011_Value0 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCapturePendingInterlock)
            ilFSP011_Value4 = ilFSP011_Value4 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' The conditional-enable mask is not inverted; with the initial list only bit 12, the
            ' main contactor entry, is set, giving 4096 (&H00001000).
            ilFSP011_Value8 = ilFSP011_Value8 + mod_Functions_GenerateBitValue(iLoop, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next iLoop

        'Write FSP011_ModuleInterlocksMask_n
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            ' Three 32-bit words of 8 hex digits each, highest first: Value8, Value4, Value0. With
            ' the initial list this is "00001000FE002000FE002000".
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value8, 8) & mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        Else
            ' Only Value4 and Value0 are sent here, so the conditional-enable mask is dropped.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        End If

    End Sub

    Friend Sub WriteFSP064_InterlockSelectMUX()
        ' Three bit numbers of two hex digits each, in the order main contactor, PSS, external
        ' controller lock; for example, a main contactor at bit 12 sends "0C". The PSS and
        ' external lock selectors are hidden on this form but are still sent.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Writes the interlock masks and the generic ADC comparator thresholds, as the interlock button of
    ''' frm_ADIOMII_7_0 does.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
        WriteFSP077_Generic_ADCs_ComparatorThresholds()
    End Sub

#End Region

#Region "Reply decoder and live view (after frm_ADIOMII_7_2)"

    ''' <summary>
    ''' Handles read responses for every module but acts only on those for this form's USI and
    ''' module number. FSP codes not listed are ignored. Interlock bits, the serial number and the
    ''' FSP051 thresholds are decoded regardless of the live-view boxes. The other cases update only
    ''' while their live-view box is checked.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)

        'Reading results checking
        'Checking if USI and Module are correct, because error message for wrong module could have been provoked on the module before
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            ' Each case compares against a number converted from the FSP name, so the name string
            ' must match exactly what mod_Convert_FSPStringIntoInteger expects.
            Select Case e.iFSP
                Case Is = mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' With live view off, sData is not parsed at all, so a malformed status reply
                    ' cannot throw here.
                    If chk_EnvironmentLiveView.Checked Then

                        'Fill the status Labels
                        Dim cdStatusData As ULong
                        ' Convert.ToUInt64 base 16 throws on an empty or non-hex string and on
                        ' more than 16 hex digits.
                        cdStatusData = Convert.ToUInt64(e.sData, 16)

                        'Module status 2
                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 23) Then
                            'Green
                            lbl_MainContactorClosed.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            'Red
                            lbl_MainContactorClosed.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 22) Then
                            'Green
                            lbl_ExtControllerLock.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controller lock active"
                        Else
                            'Red
                            lbl_ExtControllerLock.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controller lock inactive"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 21) Then
                            'Green
                            lbl_PSSActive.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            'Red
                            lbl_PSSActive.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 20) Then
                            'Green
                            lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            'Red
                            lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 8) Then
                            'Green
                            lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI Slave 1 in Highspeed mode"
                        Else
                            'Red
                            lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI Slave 1 in Standard mode"
                        End If

                        'Module status 1
                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 5) Then
                            'Green
                            lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_Interlocks.Text = "Tripline OK"
                        Else
                            'Red
                            lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_Interlocks.Text = "Tripline tripped"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 2) Then
                            'Green
                            lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            'Red
                            lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 1) Then
                            'Green
                            lbl_CheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            'Red
                            lbl_CheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If


                        ' The PSU state code is taken from the nibble at bit 16. Codes 12 and 13
                        ' have no case of their own and fall to Case Else, which shows the same
                        ' text as code 0.
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(cdStatusData, 16)
                            Case 0
                                lbl_PSUStatus.Text = "No Status Readable"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 1
                                lbl_PSUStatus.Text = "Waiting for Parameters"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 2
                                lbl_PSUStatus.Text = "Unit is Switched Off"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 3
                                lbl_PSUStatus.Text = "Charging Capacitor Bank"
                                lbl_PSUStatus.BackColor = Color.LightYellow
                            Case 4
                                lbl_PSUStatus.Text = "Switching Unit On"
                                lbl_PSUStatus.BackColor = Color.LightYellow
                            Case 5
                                lbl_PSUStatus.Text = "Unit is On"
                                lbl_PSUStatus.BackColor = Color.LightGreen
                            Case 6
                                lbl_PSUStatus.Text = "Controller Locked"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 7
                                lbl_PSUStatus.Text = "Controller Enabled"
                                lbl_PSUStatus.BackColor = Color.LightGreen
                            Case 8
                                lbl_PSUStatus.Text = "Switching Unit Off"
                                lbl_PSUStatus.BackColor = Color.LightYellow
                            Case 9
                                lbl_PSUStatus.Text = "Contr. disab. by Software"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 10
                                lbl_PSUStatus.Text = "Controller disab. Externally"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 11
                                lbl_PSUStatus.Text = "Resetting Interlocks"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 14
                                lbl_PSUStatus.Text = "Power On Reset"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 15
                                lbl_PSUStatus.Text = "Undefined Status Info"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case Else
                                lbl_PSUStatus.Text = "No Status readable"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                        End Select

                    End If
                Case Is = mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    'Interlock data are available
                    'Analog interlock messages come ahead of digital

                    'FSP010 Module interlocks Digital
                    Dim iCounter As Integer
                    Dim cdHexValueLatch As ULong
                    Dim cdHexCurrentStatus As ULong

                    ' The first 8 hex digits are the latched (memorized) word and the next 8 are
                    ' the current (pending) word. If sData is shorter than 16 characters,
                    ' Substring throws.
                    cdHexValueLatch = Convert.ToUInt64(e.sData.Substring(0, 8), 16)
                    cdHexCurrentStatus = Convert.ToUInt64(e.sData.Substring(8, 8), 16)

                    'Evaluating bits and writing results into list
                    For iCounter = 0 To 26
                        ' Current status is passed before latch; swapping the two arguments swaps
                        ' the pending and memorized columns. Only bits 0 to 26 are listed, so bits
                        ' 27 to 31 of both words are never shown.
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iCounter, mod_Functions_CheckIfSpecificBitIsSet(cdHexCurrentStatus, iCounter), mod_Functions_CheckIfSpecificBitIsSet(cdHexValueLatch, iCounter))
                    Next




                Case Is = mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    ' The serial number is characters 4 to 11; the first four are skipped.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
                Case Is = mod_Convert_FSPStringIntoInteger("FSP020_ADCFAVResult")
                    If chk_EnvironmentLiveView.Checked Then
                        ' Scaled so that a decoded value of 2^31-1 shows 11 V, and half of it
                        ' shows about 5.5 V.
                        dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * (11 / ((2 ^ 31) - 1))
                        mod_Functions_FormatAndColorLabel(lbl_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                Case Is = mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    If chk_EnvironmentLiveView.Checked Then

                        ' Convert.ToInt16 base 16 reads the 4 hex digits as signed two's
                        ' complement, so "FFFF" is -1 and "8000" is -32768. With 10/2^15 per
                        ' count, "4000" (16384) shows 5.00 V and "7FFF" about 10.00 V. There are
                        ' eight 4-digit fields, so sData needs 32 characters or Substring throws.
                        dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (10.0 / 2 ^ 15))
                        ' The two 15 V rails are scaled up by a further factor of 11. For example,
                        ' "EE8C" is -4468, which gives -1.3635 V and then about -15.00 V.
                        dModuleAnalogPowerNeg12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (10.0 / 2 ^ 15)) * 11
                        dModuleAnalogPowerPos12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * (10.0 / 2 ^ 15)) * 11
                        dModuleAnalogPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * (10.0 / 2 ^ 15))

                        dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * (10.0 / 2 ^ 15))
                        dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * (10.0 / 2 ^ 15))
                        dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * (10.0 / 2 ^ 15))
                        dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * (10.0 / 2 ^ 15))


                        lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerNeg12_0V_Value.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos12_0V_Value.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, cdMaxModuleAnalogPowerPos5_0V, cdMinModuleAnalogPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                    End If
                Case Is = mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ' Thresholds are decoded even with environment live view off, because the
                    ' interlock list below also uses them. The scale is 11/2^15, so "7FFF" gives
                    ' about 11.00 V.
                    dThresholdAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15))
                    dThresholdAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15))

                    If chk_EnvironmentLiveView.Checked Then
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                    'Writing actual values into interlocklist
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        ' Rows are filled in reverse of the data order: the negative threshold
                        ' goes to row 14 and the positive one to row 15.
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(14, dThresholdAnIntlkNegDirect)
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(15, dThresholdAnIntlkPosDirect)
                        InterlocklistControl.RefreshInterlockList()
                    End If

                Case Is = mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    If chk_EnvironmentLiveView.Checked = True Then

                        dInputAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15))
                        dInputAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15))

                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")

                    End If

                Case Is = mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    If chk_EnvironmentLiveView.Checked Then

                        ' Temperatures are single hex bytes at characters 2-3, 4-5 and 6-7, and
                        ' the first byte is skipped. Two hex digits always fit in Int16 without
                        ' sign extension, so the range is 0 to 255 °C, and "FF" shows 255.
                        dEnvironmentTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                        dDigitalRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                        dAnalogRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))


                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)


                    End If

                Case Is = mod_Convert_FSPStringIntoInteger("FSP063_ADCFAVResult")
                    If chk_EnvironmentLiveView.Checked Then
                        ' This is handled the same way as FSP020 and writes the same variable and
                        ' label, so the later of the two responses is what stays on screen.
                        dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * (11 / ((2 ^ 31) - 1))
                        mod_Functions_FormatAndColorLabel(lbl_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If

                Case Is = mod_Convert_FSPStringIntoInteger("FSP077_Generic_ADCs_ComparatorThresholds")
                    'Writing actual values into interlocklist
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        ' Each pair of fields is written in swapped order, first field to the odd
                        ' row and second to the even row, so rows 16 to 23 are filled from 8
                        ' fields and sData needs 32 characters.
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(17, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(16, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(19, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(18, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(21, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(20, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(23, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(22, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.RefreshInterlockList()
                    End If

                Case Is = mod_Convert_FSPStringIntoInteger("FSP078_GenericADC_Data")
                    If chk_EnvironmentLiveView.Checked Then
                        Dim dtemp0, dtemp1, dtemp2, dtemp3 As Double
                        ' The four generic inputs use the same 11/2^15 scale and need 16
                        ' characters of sData.
                        dtemp0 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15))
                        dtemp1 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15))
                        dtemp2 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * (11.0 / 2 ^ 15))
                        dtemp3 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * (11.0 / 2 ^ 15))
                        lbl_AnalogInputValueA.Text = dtemp0.ToString("0.000") & "V"
                        lbl_AnalogInputValueB.Text = dtemp1.ToString("0.000") & "V"
                        lbl_AnalogInputValueC.Text = dtemp2.ToString("0.000") & "V"
                        lbl_AnalogInputValueD.Text = dtemp3.ToString("0.000") & "V"
                    End If

            End Select

        End If


    End Sub

    ''' <summary>
    ''' Each tick polls only while the USB device is open, no flash programming is running and
    ''' parameters are not being written into the send buffer.
    ''' </summary>
    Private Sub Timerxxxms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer500ms.Tick

        ' 07.07.2005:
        ' im Abstand von loop msec die Module abfragen
        ' da das ganze wiederum Kriterien hat, prfen, wann was gemacht wird.

        ' 07.07.2005: erste Abfrage, ob das Fenster, das die Nachricht auslst, aktiv ist.
        ' wenn nicht, muss auch nichts gemacht werden.
        If GetActiveWindow = Me.Handle And Not bFormClickedForTheFirstTime Then
            ' Set before the write, so later ticks do not repeat it even while the write is still
            ' in progress.
            bFormClickedForTheFirstTime = True
            Configure_ICJX_Chip()
        End If

        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And _
            Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' 07.07.2005: if's eingebaut, sodass nahezu alles in einer struktur steht und
            ' die abfragen dementsprechend krzer werden.

            ' 20.03.2006: if... loop beinhaltet jetzt full speed
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' Throttle: the counter must reach the send buffer fill percentage before one poll
                ' runs. At 0% every tick polls; at 40% forty ticks are skipped between polls.
                iSkipTimerExecutionCounter = 0

                'in case the window is not hidden and the user did something
                ' 15.09.2008: using the module info structure
                'controls if currently a controller is active
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow = Me.Handle And _
                    CType(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And _
                    &H10000, Boolean) Then

                    'prfen ob ein Wert zum Senden in der Send Queue steht, 
                    'wenn NEIN --> querys eintragen, wenn JA --> continue

                    '09.02.2009
                    'check, welches form aktiv ist und nur die daten abfragen, die des forms daten sind!
                    Select Case Me.tabctl_ADIOMII.SelectedTab.Name
                        ' Tabs are matched by Name, so each tab page needs a distinct Name or the
                        ' first matching case wins.
                        Case Me.TabEnvironment_data.Name
                            'nur wenn live checkbox gewhlt ist come in here

                            ' 18.03.2009
                            ' wenn ich wfp002 oder wfp003 reset ,dann kann ich den LED bitstatus nicht abfragen;
                            'besser fr m2m :-(
                            If chk_EnvironmentLiveView.Checked Then

                                ' These reads are queued in this order on every poll while live
                                ' view is checked, so they stack up in the buffer as often as the
                                ' throttle allows.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_AnalogInputValuesOverX4", "")
                            End If

                        ' Calibration queues no reads; its values are not polled.
                        Case Me.TabCalibrate.Name

                        Case Me.TabInterlock_Configuration.Name
                            ' Live view state comes from the interlock list control, not a
                            ' checkbox on this form.
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Generic_ADCs_ComparatorThresholds", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_GenericADC_Data", "")
                            End If

                        ' No reads are queued here; only the read button visibility follows the
                        ' project-wide flag.
                        Case Me.TabFunctiongenerator.Name
                            UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                        ' Any other tab queues nothing.
                        Case Else

                    End Select

                End If

            Else
                ' Only counts while the link is free; blocked ticks leave the counter unchanged.
                iSkipTimerExecutionCounter += 1
            End If

        End If


    End Sub

#End Region

End Class
End Namespace
