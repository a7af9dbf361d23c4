' Configures one MFU module window when it opens, closes or regains focus. On Load it reads its
' USI and module numbers from the form name and passes them to each embedded user control,
' together with fixed mux names, FSP identifiers and label texts. It then runs the initialization
' routines, puts the checkboxes into a known state and subscribes to module-wide events. On Shown
' each user control runs its own Shown routine, and the form is then flagged as completely loaded.
' A user close only minimizes the window unless a shared flag asks for a real close, which also
' unsubscribes the events added in AddHandlers.
#Region " IMPORTS "

Imports ACU_Controls

#End Region

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region " CTOR ,INITIALIZATION AND LOADING "

    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set correct text to form 
        Me.Text = Me.Name

        'Capture this module position					
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False
        ' When the name lacks the "USI No.:" label, only an error message is shown and loading
        ' goes on with whatever strctModulePosition already holds, so every control below receives
        ' those values.
        If (Me.Name.Contains("USI No.:")) Then
            ' Exactly two characters after the label are parsed. For example, a name containing
            ' "USI No.:03" and "Module No.:12" gives iUSINr 3 and iModuleNr 12. Convert.ToInt32
            ' throws if those two characters are not a number.
            Me.strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' The module number is located by its own IndexOf search, independent of where the USI
            ' label was found.
            Me.strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [MFU_SE]", ShowMessage.ShowMsgImage.Msg_Error)
        End If

        'Set the UserControl_MFUPSUData1 as that we are controlling the PSUs within this form through UserControl_MFUPSUData 
        For Each Ctrl As Control In Me.Controls
            ' The search covers only TabControls placed directly on the form, their TabPages, and
            ' those pages' direct children. A set-value TextBox nested inside a panel or group box
            ' on a page is not reset.
            If TypeOf Ctrl Is System.Windows.Forms.TabControl Then
                For Each TbPg As Control In Ctrl.Controls
                    If TypeOf TbPg Is TabPage Then
                        For Each SubCtrl As Control In TbPg.Controls
                            ' The "0.00" format follows the current culture, so a culture with a
                            ' comma decimal separator shows "0,00".
                            If TypeOf SubCtrl Is TextBox Then
                                'Set all SetValue texBoxes within the controller setup to 0.00
                                If SubCtrl.Name.Contains("tbo_ControllerSetValue") Then SubCtrl.Text = 0.ToString("0.00")
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' Every control assignment from here on copies strctModulePosition, so the position must
        ' be decoded above before any of them run.
        Me.UserControl_MFUPSUData.piParentUSINr = Me.strctModulePosition.iUSINr
        Me.UserControl_MFUPSUData.piParentModuleNr = Me.strctModulePosition.iModuleNr

        'Initialize the UI
        USIHighSpeedConfiguration_Init()

        'Initialize the user control MFUintScope_4ch 
        Me.UserControl_MFUintScope_4ch.piParentUSINr = Me.strctModulePosition.iUSINr 'Provide the USI nr
        Me.UserControl_MFUintScope_4ch.piParentModuleNr = Me.strctModulePosition.iModuleNr 'Provide the module nr
        ' The scope control looks up the DAC mux selection through this tab name. The four names
        ' assigned below are expected to match mux controls on that tab.
        Me.UserControl_MFUintScope_4ch.psParentTabNameDACMuxSelection = Me.TabControllerConfiguration.Name 'Provide parent tab name to take the DAC MUX selection from there
        Me.UserControl_MFUintScope_4ch.psMuxControName_lDAC1 = "MuxControlDAC1" 'Provide DAC1 mux name
        Me.UserControl_MFUintScope_4ch.psMuxControName_lDAC2 = "MuxControlDAC2" 'Provide DAC2 mux name
        Me.UserControl_MFUintScope_4ch.psMuxControName_lDAC3 = "MuxControlDAC3" 'Provide DAC3 mux name
        Me.UserControl_MFUintScope_4ch.psMuxControName_lDAC4 = "MuxControlDAC4" 'Provide DAC4 mux name

        'Initialize the user control intFunctionGenerator
        Me.UserControl_intFunctionGenerator.piParentUSINr = Me.strctModulePosition.iUSINr
        Me.UserControl_intFunctionGenerator.piParentModuleNr = Me.strctModulePosition.iModuleNr
        ' The FSP identifier is a fixed string handed to the generator control. Changing it
        ' changes which FSP the control refers to.
        Me.UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator" 'Used FSP

        'Initialize the user control MFURemoteControl
        Me.UserControl_MFURemoteControl.piParentUSINr = Me.strctModulePosition.iUSINr
        Me.UserControl_MFURemoteControl.piParentModuleNr = Me.strctModulePosition.iModuleNr
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
        ' Channel C1 gets only new text, while the C2 label is also made visible.
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"

        'The 2 cbo controls should also be hidden
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = False
        ' Both current-equal labels are hidden so that only the slope-limiter options remain
        ' visible for this module.
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = False

        'Initialize the user control SwitchingOperations
        Me.UserControl_MFUSwitchingOperations.piParentUSINr = Me.strctModulePosition.iUSINr
        Me.UserControl_MFUSwitchingOperations.piParentModuleNr = Me.strctModulePosition.iModuleNr
        Me.UserControl_MFUSwitchingOperations.psFSPxxx_MFUSwitchingOperations = "FSP122_MFUSwitchingOperations" 'Used FSP

        'Initialize the user control Logbook
        Me.UserControl_MFULogbook.piParentUSINr = Me.strctModulePosition.iUSINr
        Me.UserControl_MFULogbook.piParentModuleNr = Me.strctModulePosition.iModuleNr

        'Initialize the user control MFUConfigurationDiagnosis 
        Me.UserControl_MFUConfigurationDiagnosis.piParentUSINr = Me.strctModulePosition.iUSINr
        Me.UserControl_MFUConfigurationDiagnosis.piParentModuleNr = Me.strctModulePosition.iModuleNr

        'Initialize the DataLogger
        DataLogger_Init()

        'Initialize the UI
        mod_Functions_InitDACOffsetGainSettings(Me)

        'Initialize the Controller menu.
        ControllerConfiguration_InitControls()

        'Initialize the Controllers, MPS, ERL settings 
        MPS_InitControls()

        ' Setting Checked to a value it already has raises no CheckedChanged event. The handler is
        ' therefore called directly so that the colour and text always match the state.
        Me.chk_ControllerLiveView.Checked = False
        chk_ControllerLiveView_CheckedChanged(Me.chk_ControllerLiveView, EventArgs.Empty)
        'ACU options for the form
        Me.chk_EnvironmentLiveView.Checked = False
        ' This is the same explicit call as for the controller live view, so the environment
        ' checkbox starts out showing "Live View Disabled".
        chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, EventArgs.Empty)
        Me.chk_MPSLiveView.Checked = False
        ' The MPS live view is forced off the same way, and its handler is called even when
        ' Checked was already False.
        chk_MPSLiveView_CheckedChanged(Me.chk_MPSLiveView, EventArgs.Empty)

        'Disable internal timer extension
        Me.iTimerExtensionCounter = 0

        '28.01.2011 Added
        Me.chk_AddConfigurationToParameters.Checked = True
        ' Calling the handler directly also reports the checked state to the main form's tool
        ' strip. If Checked was previously False, the event has already fired, so the handler runs
        ' twice with the same result.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        'Enable Write to RAM and FLASH
        My.Forms.frm_Main.btn_WriteToRAM.Enabled = True
        ' Opening this form turns on the main form's RAM, Flash and internal-text write buttons.
        My.Forms.frm_Main.btn_WriteToFlash.Enabled = True
        My.Forms.frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True

        'Initialize ComparatorControl
        Me.DegaussTreshholdComparatorControl.psControlName = "Degaussing"
        ' This is the width the comparator control takes when expanded. The two threshold labels
        ' below describe the on and off conditions for degaussing.
        Me.DegaussTreshholdComparatorControl.piControlSizeWidthWhenControlExpanded = 270
        Me.DegaussTreshholdComparatorControl.psComparatorOnThresholdLabelText = "Deactivate when set value is more than"
        Me.DegaussTreshholdComparatorControl.psComparatorOffThresholdLabelText = "Activate when set value is less than"

        ' Events are subscribed only after the position, user controls and checkboxes are set, so
        ' any event arriving here finds them initialized.
        Me.AddHandlers()

        ' The periodic timer is started last, once everything it might use has been set up.
        Me.TimerXXXms.Enabled = True
    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub AddHandlers()
        'frmDataLogger
        AddHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        ' Every handler added here must have a matching RemoveHandler in RemoveHandlers. AddressOf
        ' on the same method yields an equal delegate, which is what lets the removal find it.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        'frmSetup
        AddHandler mod_Events.evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        'add handlers
        mod_Functions.mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub RemoveHandlers()
        'frmDataLogger
        RemoveHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        ' Removal runs only on a real user close, so this list has to stay in step with
        ' AddHandlers.
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        'frmSetup
        RemoveHandler mod_Events.evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        'remove handlers
        mod_Functions.mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        'Initialize the user control MFUintScope_4ch 
        UserControl_MFUintScope_4ch.uc_MFUintScope_4ch_Shown()

        'Initialize the user control USIHighSpeedConfiguration 
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()

        'Initialize the user control intFunctionGenerator
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()

        'Initialize the user control MFURemoteControl
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()

        'Initialize the user control MFUConfigurationDiagnosis 
        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()

        'Initialize the user control Logbook
        UserControl_MFULogbook.uc_Logbook_Shown()

        'Initialize the user control UserControl_MFUPSUData 
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()

        'Initialize the user control UC_DataLogger
        UserControl_DataLogger.uc_DataLogger_Shown()

        'Initialize the user control Switching operations
        UserControl_MFUSwitchingOperations.uc_SwitchingOperations_Shown()

        ' This flag becomes True only after all nine Shown routines have run. Shown fires once per
        ' form instance.
        bFormCompletelyLoaded = True
    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The ApplicationExitCall, TaskManagerClosing and WindowsShutDown cases are empty, so
        ' those closes go ahead without calling RemoveHandlers.
        Select Case e.CloseReason
            Case System.Windows.Forms.CloseReason.ApplicationExitCall
            Case System.Windows.Forms.CloseReason.TaskManagerClosing
            Case System.Windows.Forms.CloseReason.UserClosing

                ' While the shared flag is False, the close is cancelled and the window is
                ' minimized, so the instance stays alive and subscribed. The flag is cleared after
                ' every user close, so each real close has to set it again.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Do your closing magic here
                    Me.RemoveHandlers()
                End If

                'Reset the value
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case System.Windows.Forms.CloseReason.WindowsShutDown
        End Select

    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated, TabControl.GotFocus
        'From frmSetup - Fill USI MU-Control comboboxes with updated lists from frmSetup
        Me.UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)
    End Sub
    ''' <summary>
    ''' Brings the high-speed tab to the front, gives its control the module position and two option
    ''' lists, hides channels 7 and 8 and word selectors 3 and 4, renames channels 5 and 6, and then
    ''' fills the combo boxes.
    ''' </summary>
    Private Sub USIHighSpeedConfiguration_Init()

        'Update tab (force) to display the USI-to-system connectivity
        Dim lstcboxItems As New List(Of String)

        ' The query returns the index of the page whose Name matches the high-speed tab. If that
        ' tab is the third page the index is 2. If no page matches, FirstOrDefault gives 0 and the
        ' first tab is selected.
        Me.TabControl.SelectedIndex = (From x As Integer In Enumerable.Range(0, TabControl.TabPages.Count) Where TabControl.TabPages(x).Name.Equals(Me.TabUSIHighSpeedConfiguraton.Name) Select x).FirstOrDefault

        'Initialize the user control USIHighSpeedConfiguration 
        Me.UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = Me.strctModulePosition.iUSINr
        Me.UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = Me.strctModulePosition.iModuleNr

        'Initialize USIToSystemMuxControls with selectable Modulesystem output signal entries 
        lstcboxItems.Clear()
        ' The entries are added in a fixed order, and that order sets where each text appears in
        ' the list handed to the control.
        lstcboxItems.Add("V5_OnOff & Commands (ON, OFF, RESET...)")
        lstcboxItems.Add("ERL Out & V5_OnOff & Commands")
        lstcboxItems.Add("Controller 1 set value Selected & V5_OnOff & Commands")
        lstcboxItems.Add("Controller 2 set value Selected & V5_OnOff & Commands")
        lstcboxItems.Add("Load switching system & Commands")
        lstcboxItems.Add("Muxed_SetValue_A & V5_OnOff & Commands")
        lstcboxItems.Add("Muxed_SetValue_B & V5_OnOff & Commands")
        lstcboxItems.Add("ICM Highspeed Return Channel")
        lstcboxItems.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value Selected [19..6] & Commands")
        lstcboxItems.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value Selected [19..6] & Commands")
        lstcboxItems.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstcboxItems.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value Selected [19..6] & Commands")
        lstcboxItems.Add("Contr. 1 act. value Selected [19..6] & Contr. 2 act. value Selected[19..6] & Commands")
        lstcboxItems.Add("ActValue_A Received & V5_OnOff & Commands")
        lstcboxItems.Add("Adder2_SumOut & V5_OnOff & Commands")

        Me.UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstcboxItems

        'Initialize the four USIWordSelectorMuxControls with selectable options 
        lstcboxItems.Clear()
        ' The three choices offered by each word selector are the full 20-bit word or its upper or
        ' lower 14 bits.
        lstcboxItems.Add("20 Bit Data")
        lstcboxItems.Add("Upper 14 Bit Data")
        lstcboxItems.Add("Lower 14 Bit Data")
        Me.UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstcboxItems

        'Hide / show certain objects
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl07.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl08.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.Visible = False
        Me.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.Visible = False

        'Rename 5 and 6 USI-to-system to DAC systems.
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl05.Text = "DAC/int. Scope system 1"
        ' Channels 5 and 6 are relabelled as the two DAC and internal-scope systems.
        Me.UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl06.Text = "DAC/int. Scope system 2"

        'Update comboboxes.
        Me.UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)

    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        ' Load calls this directly as well as through the event, so the colour and text are set
        ' even when Checked did not change.
        If chk_EnvironmentLiveView.Checked Then
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Checked shows green with the "add" text, and unchecked shows yellow with the "do not
        ' add" text.
        If Me.chk_AddConfigurationToParameters.Checked = True Then
            Me.chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            Me.chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            Me.chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            Me.chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If

        ' The main form is told this module's USI and module numbers and the checked state, so
        ' that it can colour the module's direct-access tool strip item to match.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(Me.strctModulePosition.iUSINr, Me.strctModulePosition.iModuleNr, Me.chk_AddConfigurationToParameters.Checked)
    End Sub
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetMFURealTimeClock.Click

        Dim cMsg_Question As String = "Would you like to set the MFU real-time clock?"
        Dim cMsg_Title As String = ""
        Dim eShowMsgImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Msg_Question
        Dim eShowsMsgButton As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.Msg_Button_Yes_No
        Dim eShowsMsgDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Msg_Default_button_1st
        ' Opens a modal Yes/No question with the first button as the default and returns the
        ' chosen DialogResult.
        Dim EstrctResultShowMsg As System.Windows.Forms.DialogResult = ShowMessage.ShowMessage.ShowMsg(cMsg_Question, cMsg_Title, eShowMsgImage, eShowsMsgButton, eShowsMsgDefaultButton, "Set MFU real time clock", "Microsoft Sans Serif", 8)

        If EstrctResultShowMsg = System.Windows.Forms.DialogResult.Yes Then
            ' The clock is set only when the user answers Yes, using the local DateTime.Now read
            ' at that moment.
            mod_Functions.mod_Functions_SetMFURealTimeClock(DateTime.Now)
        End If


    End Sub

#End Region

#Region " USER CONTROL 'COMPONENTS' INSTANCES "

#End Region

End Class
End Namespace
