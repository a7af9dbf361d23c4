' Prepares two child user controls of this module form and handles three of its UI events.
' USIHighSpeedConfiguration_Init switches to the high speed tab and passes this form's USI and
' module number to the high speed control. It then hands over the mux entry lists, hides the
' seventh and eighth mux path, relabels muxes 5 and 6 and, as its last step, asks the control to
' fill its combo boxes, so everything set before that call is in place. SerialCom_Init gives the
' four-channel serial control the same position pair, its send mux item lists with "Disabled"
' preselected, and FSP parameter names for fault generation and status. The check box handlers
' recolor and retitle their boxes, and the button handler sets the MFU real-time clock after a
' Yes/No prompt.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the high speed USI configuration control; the mux lists, visibility and flags must
    ''' be set before the closing FillUSIToSystemMuxControlComboBoxes call, which fills the combo
    ''' boxes.
    ''' </summary>
    Private Sub USIHighSpeedConfiguration_Init()

        ' The tab query below returns the index of the page whose Name equals that of
        ' TabUSIHighSpeedConfiguraton; if no page matches, FirstOrDefault yields 0 and the first
        ' tab is selected instead.
        Dim lstrHighSpeedDataToDAC As List(Of String) = New List(Of String)
        'set up entry for mux: CoreSliceHighSpeed imput mux 15.
        '(Selcts what data shall be output to the High Speed link)
        '=====USI entry mux 1====
        'Loop until desired tab is found
        Me.TabControl.SelectedIndex = (From i As Integer In Enumerable.Range(0, Me.TabControl.TabPages.Count) _
                                       Where Me.TabControl.TabPages.Item(i).Name.Equals(Me.TabUSIHighSpeedConfiguraton.Name) _
                                       Select i).FirstOrDefault()

        ' The USI and module numbers come from strctModulePosition, the same pair that
        ' SerialCom_Init hands to the serial control and that the check box handler passes to the
        ' main form.
        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = Me.strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = Me.strctModulePosition.iModuleNr

        'CoreSlice 1
        'Add entries
        'USIFrom<somename>Mux
        lstrHighSpeedDataToDAC.Clear()
        ' List order is the mux entry order: as the trailing comments count from 1, the item at
        ' list index 0 is entry 1, so "ICM Highspeed Return Channel" at index 7 is entry 8.
        ' Inserting or reordering items shifts every later entry number.
        lstrHighSpeedDataToDAC.Add("V5_OnOff & Commands (ON, OFF, RESET...)") 'entry 1 (CPU)
        lstrHighSpeedDataToDAC.Add("ERL Out & V5_OnOff & Commands") 'entry 2 (CPU)
        lstrHighSpeedDataToDAC.Add("Controller 1 set value Selected & V5_OnOff & Commands") 'MUX entry 3 (CPU)
        lstrHighSpeedDataToDAC.Add("Controller 2 set value Selected & V5_OnOff & Commands") 'MUX entry 4 (CPU)
        lstrHighSpeedDataToDAC.Add("Load switching system & Commands") 'MUX entry 5 (CPU)
        lstrHighSpeedDataToDAC.Add("SetValue_A Received & V5_OnOff & Commands") 'MUX entry 6 (CPU)
        lstrHighSpeedDataToDAC.Add("SetValue_B Received & V5_OnOff & Commands") 'MUX entry 7 (CPU)
        lstrHighSpeedDataToDAC.Add("ICM Highspeed Return Channel")
        lstrHighSpeedDataToDAC.Add(
            "Contr.1 Set value deviation[19..6] & Contr.1 act. value Selected [19..6] & Commands")
        lstrHighSpeedDataToDAC.Add(
            "Slope limiter C1 output [19..6] & Contr. 1 act. value Selected [19..6] & Commands")
        lstrHighSpeedDataToDAC.Add(
            "ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstrHighSpeedDataToDAC.Add(
            "Slope limiter C2 output [19..6] & Contr. 2 act. value Selected [19..6] & Commands")
        lstrHighSpeedDataToDAC.Add(
            "Contr. 1 act. value Selected [19..6] & Contr. 2 act. value Selected[19..6] & Commands")
        lstrHighSpeedDataToDAC.Add("ActValue_A Received & V5_OnOff & Commands")
        ' All 14 entries are added by this point and are assigned as the control's USI mux input
        ' entries.
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstrHighSpeedDataToDAC

        'High speed usi word selector (data selector) - 20 bit, upper-, lower word
        lstrHighSpeedDataToDAC.Clear()
        ' Three word selector choices: the full 20-bit word, or a 14-bit upper or lower part of
        ' it.
        lstrHighSpeedDataToDAC.Add("20 Bit Data") 'entry 1 (csu)
        lstrHighSpeedDataToDAC.Add("Upper 14 Bit Data") 'entry 2 (csu)
        lstrHighSpeedDataToDAC.Add("Lower 14 Bit Data") 'entry 3 (csu)
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstrHighSpeedDataToDAC

        'Hide last two muxes + labels
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl07.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl08.Visible = False
        ' Together with the two labels above, the mux controls, their connecting line labels and
        ' word selectors 3 and 4 are hidden, so the seventh and eighth path vanishes as a whole;
        ' only Visible changes, and the controls remain on the user control.
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.Visible = False

        'switch labels of mux5 and mux6. (Otherwise the selection is jumping around when switching one. That is very distracting.)
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl05.Text = "DAC/int. Scope system 1"
        ' Both labels are set here, before the fill call at the end of the method, together with
        ' the pbUSIGap flag.
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl06.Text = "DAC/int. Scope system 2"

        'remove gap between lines and components to cope with placed muxcontrol
        UserControl_MFUUSIHighSpeedConfiguration.pbUSIGap = True

        'Init mux entries
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes( _
            True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Sets up the four-channel serial communication control: position, hidden received displays,
    ''' one send mux list per channel and FSP parameter names for each channel.
    ''' </summary>
    Private Sub SerialCom_Init()
        ' Same USI and module pair as in USIHighSpeedConfiguration_Init.
        UserControl_SerialCom_4x.piParentUSINr = Me.strctModulePosition.iUSINr
        UserControl_SerialCom_4x.piParentModuleNr = Me.strctModulePosition.iModuleNr

        'used to not see in this software version.
        UserControl_SerialCom_4x.pMco_SerialCom_1_SerialComRcvdVisible = False
        ' All four channels get their received display flag set to False, not only channel 1.
        UserControl_SerialCom_4x.pMco_SerialCom_2_SerialComRcvdVisible = False
        UserControl_SerialCom_4x.pMco_SerialCom_3_SerialComRcvdVisible = False
        UserControl_SerialCom_4x.pMco_SerialCom_4_SerialComRcvdVisible = False

        ' The control is given parameter names as strings rather than values; FSP096 names the
        ' data-to-send selection shared by all channels.
        UserControl_SerialCom_4x.psFSPXXX_SerialComDt2SendSel = "FSP096_SerialComDt2SendSel"

        'Add entries to muxes (can depend on USI...)

        'SerialComSendMux 1
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Clear()
        ' Twelve items, indexes 0 to 11: index 0 "Disabled", indexes 1 to 4 counters whose rate
        ' halves each step from 2 MHz down to 250 kHz, and index 6 the channel's own received
        ' payload. The other three channels repeat this order, so an index means the same source
        ' on every channel.
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add(
            "Function generator 1 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add(
            "Channel 1 received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add(
            "Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add(
            "SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add(
            "LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add(
            "Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add(
            "ERLOutValue")
        ' Index 0 preselects "Disabled" as the starting choice for channel 1.
        UserControl_SerialCom_4x.piMco_SerialCom_1_SerialComSendMuxSelectedIndex = 0

        ' Each channel gets its own pair of names, one for fault generation and one for status;
        ' the FSP numbers are not consecutive across channels, so each must be set as written.
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_1_ErrorGenCfg = "FSP108_SerialCom_1_ErrorGenCfg"
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_1_Status = "FSP109_SerialCom_1_Status"

        'SerialComSendMux 2
        'uses the same entries
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Clear()
        ' Same twelve items as channel 1; only index 6 names channel 2's received payload.
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add(
            "Function generator 1 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add(
            "Channel 2 received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add(
            "Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add(
            "SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add(
            "LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add(
            "Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add(
            "ERLOutValue")
        ' Channel 2 also starts on "Disabled".
        UserControl_SerialCom_4x.piMco_SerialCom_2_SerialComSendMuxSelectedIndex = 0

        'Enable visualization of fault generation
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_2_ErrorGenCfg = "FSP111_SerialCom_2_ErrorGenCfg"
        ' Status parameter name for channel 2, paired with FSP111 just above.
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_2_Status = "FSP112_SerialCom_2_Status"

        'SerialComSendMux 3
        'uses the same entries
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Clear()
        ' Same order again; index 6 refers to channel 3.
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add(
            "Function generator 1 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add(
            "Channel 3 received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add(
            "Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add(
            "SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add(
            "LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add(
            "Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add(
            "ERLOutValue")
        ' Channel 3 starts on "Disabled".
        UserControl_SerialCom_4x.piMco_SerialCom_3_SerialComSendMuxSelectedIndex = 0

        'Enable visualization of fault generation
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_3_ErrorGenCfg = "FSP113_SerialCom_3_ErrorGenCfg"
        ' Channel 3 pairs FSP113 for fault generation with FSP122 for status.
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_3_Status = "FSP122_SerialCom_3_Status"

        'SerialComSendMux 4
        'uses the same entries
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Clear()
        ' Same order again; index 6 refers to channel 4.
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add(
            "Function generator 1 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add(
            "Channel4  received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add(
            "Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add(
            "SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add(
            "LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add(
            "Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add(
            "ERLOutValue")
        ' Channel 4 starts on "Disabled".
        UserControl_SerialCom_4x.piMco_SerialCom_4_SerialComSendMuxSelectedIndex = 0

        'Enable visualization of fault generation
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_4_ErrorGenCfg = "FSP123_SerialCom_4_ErrorGenCfg"
        ' Last of the four name pairs: FSP123 and FSP124.
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_4_Status = "FSP124_SerialCom_4_Status"
    End Sub

    ''' <summary>
    ''' Only changes the check box's color and caption to mirror its state: light green when
    ''' checked, light coral when not.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        If chk_EnvironmentLiveView.Checked Then
            chk_EnvironmentLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Recolors and retitles the check box, then tells the main form about the new state.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            ' The unchecked state uses light yellow here, unlike the coral of the live view box.
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If
        ' The main form gets this module's USI and module number with the check state, so it can
        ' update the direct access menu item for this module's position.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(Me.strctModulePosition.iUSINr, Me.strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Although named for a system clock, this handler is wired to btn_SetMFURealTimeClock and sets
    ''' the MFU real-time clock.
    ''' </summary>
    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetMFURealTimeClock.Click
        'Ask user what to do
        Dim strMFURealTimeClockSetQuestion As String = "Would you like to set the MFU real-time clock?"
        Dim strMFURealTimeClockSetTitle As String = "Set MFU real time clock"
        ' Only a Yes answer acts; any other result matches no Case and the method returns without
        ' change.
        Select Case ShowMessage.ShowMessage.ShowMsg(strMFURealTimeClockSetQuestion, "", _
                                                    ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.Yes_No, _
                                                    ShowMessage.ShowMsgDefaultButton.button1, strMFURealTimeClockSetTitle, "Microsoft Sans Serif", 8)
            Case DialogResult.Yes
                ' Date.Now is read at the moment the user confirms, so the MFU gets the PC's local
                ' time as of that click.
                mod_Functions.mod_Functions_SetMFURealTimeClock(Date.Now)
        End Select
    End Sub

End Class
End Namespace
