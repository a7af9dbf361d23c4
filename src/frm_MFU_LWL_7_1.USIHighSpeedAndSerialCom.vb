' Sets up the USI high-speed and serial communication pages of this MFU module form by pushing the
' module position, combo box entry lists, default selections and parameter name strings into two
' embedded user controls. USIHighSpeedConfiguration_Init and SerialCom_Init both read
' strctModulePosition, so its USI and module numbers have to be filled in before either runs. The
' remaining handlers keep two check boxes' colour and caption in step with their state, and ask
' for confirmation before writing the PC's current local time to the MFU real-time clock. When the
' configuration check box changes, the main form is also told about it.
Imports Power_Config_Advanced.mod_AllModules_FSPIdentification
Imports Power_Config_Advanced.mod_CRC16
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants_AllFSPTyp_AllFSPNr
Imports Power_Config_Advanced.mod_Constants_FSPTyp_240
Imports Power_Config_Advanced.mod_Constants_FSPTyp_096
Imports Power_Config_Advanced.mod_Constants_FSPTyp_167
Imports Power_Config_Advanced.mod_FileIO
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Structs
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Convert
Imports System.Math

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Switches the form to the USI high-speed tab and ties the user control to this module's USI
    ''' and module numbers. It then supplies both mux entry lists, hides the unused third and fourth
    ''' mux paths, and relabels outputs 05 and 06. The combo box fill runs last, after the entry
    ''' lists and the gap flag have been set.
    ''' </summary>
    Private Sub USIHighSpeedConfiguration_Init()
        Dim lstEntries As New List(Of String)

        ' Finds the index of the tab page whose Name matches the high-speed tab. With pages named
        ' A, B and that tab, Range gives 0, 1, 2, only 2 passes the Where, and index 2 is
        ' selected. If no page matches, FirstOrDefault over integers returns 0, so the first tab
        ' is selected instead.
        TabControl.SelectedIndex = Enumerable.Range(0, TabControl.TabPages.Count).Where(Function(x) TabControl.TabPages(x).Name.Equals(TabUSIHighSpeedConfiguraton.Name)).FirstOrDefault()

        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr

        ' Each entry's position in this list is its index in the data-to-USI mux list. Inserting
        ' or removing an entry shifts the index of every entry after it.
        lstEntries.Clear()
        lstEntries.Add("V5_OnOff & Commands (ON, OFF, RESET...)")
        lstEntries.Add("ERL Out & V5_OnOff & Commands")
        lstEntries.Add("Controller 1 set value Selected & V5_OnOff & Commands")
        lstEntries.Add("Controller 2 set value Selected & V5_OnOff & Commands")
        lstEntries.Add("Load switching system & Commands")
        lstEntries.Add("SetValue_A Received & V5_OnOff & Commands")
        lstEntries.Add("SetValue_B Received & V5_OnOff & Commands")
        lstEntries.Add("ICM Highspeed Return Channel")
        lstEntries.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value Selected [19..6] & Commands")
        lstEntries.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value Selected [19..6] & Commands")
        lstEntries.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstEntries.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value Selected [19..6] & Commands")
        lstEntries.Add("Contr. 1 act. value Selected [19..6] & Contr. 2 act. value Selected[19..6] & Commands")
        lstEntries.Add("ActValue_A Received & V5_OnOff & Commands")
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstEntries

        ' The word selector offers the full 20 bit value or its upper or lower 14 bits, at indexes
        ' 0, 1 and 2.
        lstEntries.Clear()
        lstEntries.Add("20 Bit Data")
        lstEntries.Add("Upper 14 Bit Data")
        lstEntries.Add("Lower 14 Bit Data")
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstEntries

        ' Only the first two USI-to-system mux and word-selector paths are used on this form. The
        ' labels, mux controls 07 and 08, their connecting line labels and word selectors 3 and 4
        ' are all hidden.
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl07.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl08.Visible = False
        ' The mux controls are cast to Control so that the base Visible property is the one set.
        CType(UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07, Control).Visible = False
        CType(UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08, Control).Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Visible = False
        CType(UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3, Control).Visible = False
        CType(UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4, Control).Visible = False

        ' Outputs 05 and 06 are relabelled as the two DAC/internal scope systems for this module.
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl05.Text = "DAC/int. Scope system 1"
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl06.Text = "DAC/int. Scope system 2"

        ' The gap flag is set before the fill call, so the fill sees the new value.
        UserControl_MFUUSIHighSpeedConfiguration.pbUSIGap = True
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, True, lstSpecFunc)
    End Sub

    ''' <summary>
    ''' Configures all four serial channels the same way. Each gets a twelve-entry send mux, a
    ''' two-entry receive mux, both starting at index 0 ("Disabled"), and a pair of parameter name
    ''' strings for error generation and status. The channels differ only in their channel number
    ''' text and those name strings.
    ''' </summary>
    Private Sub SerialCom_Init()
        UserControl_SerialCom_4x.piParentUSINr = strctModulePosition.iUSINr
        UserControl_SerialCom_4x.piParentModuleNr = strctModulePosition.iModuleNr
        ' Makes the received-data selector visible on every one of the four channels.
        UserControl_SerialCom_4x.pMco_SerialCom_1_SerialComRcvdVisible = True
        UserControl_SerialCom_4x.pMco_SerialCom_2_SerialComRcvdVisible = True
        UserControl_SerialCom_4x.pMco_SerialCom_3_SerialComRcvdVisible = True
        UserControl_SerialCom_4x.pMco_SerialCom_4_SerialComRcvdVisible = True
        ' This is a single data-to-send select name shared by all four channels, unlike the
        ' per-channel names set further down.
        UserControl_SerialCom_4x.psFSPXXX_SerialComDt2SendSel = "FSP096_SerialComDt2SendSel"

        ' Clearing before adding means a repeated init rebuilds the list instead of appending a
        ' second copy of the entries.
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Function generator 1 (SCU)")
        ' Index 6 feeds the channel's own received payload back into its send path. Channels 2 to
        ' 4 use the same index with their own channel number.
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Channel 1 received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("ERLOutValue")
        ' Index 0 is "Disabled", so a freshly initialised channel sends nothing until the user
        ' picks a source.
        UserControl_SerialCom_4x.piMco_SerialCom_1_SerialComSendMuxSelectedIndex = 0
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Add("PayloadRx_1_data[23..0]")
        UserControl_SerialCom_4x.piMco_SerialCom_1_SerialComRcvdMuxSelectedIndex = 0
        ' Name pairs by channel: 1 uses FSP108/FSP109, 2 uses FSP111/FSP112, 3 uses FSP113/FSP122,
        ' and 4 uses FSP123/FSP124. The numbers are not consecutive, so each pair has to be copied
        ' exactly.
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_1_ErrorGenCfg = "FSP108_SerialCom_1_ErrorGenCfg"
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_1_Status = "FSP109_SerialCom_1_Status"

        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Function generator 1 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Channel 2 received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("ERLOutValue")
        UserControl_SerialCom_4x.piMco_SerialCom_2_SerialComSendMuxSelectedIndex = 0
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Add("PayloadRx_2_data[23..0]")
        UserControl_SerialCom_4x.piMco_SerialCom_2_SerialComRcvdMuxSelectedIndex = 0
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_2_ErrorGenCfg = "FSP111_SerialCom_2_ErrorGenCfg"
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_2_Status = "FSP112_SerialCom_2_Status"

        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Function generator 1 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Channel 3 received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComSendMuxItems.Add("ERLOutValue")
        UserControl_SerialCom_4x.piMco_SerialCom_3_SerialComSendMuxSelectedIndex = 0
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_3_SerialComRcvdMuxItems.Add("PayloadRx_3_data[23..0]")
        UserControl_SerialCom_4x.piMco_SerialCom_3_SerialComRcvdMuxSelectedIndex = 0
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_3_ErrorGenCfg = "FSP113_SerialCom_3_ErrorGenCfg"
        ' Channel 3's status name is FSP122, not the next number after its error-generation name
        ' FSP113.
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_3_Status = "FSP122_SerialCom_3_Status"

        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Function generator 1 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Channel4  received payload")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Function generator 2 (SCU)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("SetValueA (FSP030)")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("LocalSetValue")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("Internal function generator")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComSendMuxItems.Add("ERLOutValue")
        UserControl_SerialCom_4x.piMco_SerialCom_4_SerialComSendMuxSelectedIndex = 0
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_4x.pcboMco_SerialCom_4_SerialComRcvdMuxItems.Add("PayloadRx_4_data[23..0]")
        UserControl_SerialCom_4x.piMco_SerialCom_4_SerialComRcvdMuxSelectedIndex = 0
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_4_ErrorGenCfg = "FSP123_SerialCom_4_ErrorGenCfg"
        UserControl_SerialCom_4x.psFSPXXX_SerialCom_4_Status = "FSP124_SerialCom_4_Status"
    End Sub

    ''' <summary>
    ''' Gives the live view check box a colour and caption that match its state: green with
    ''' "Enabled" when checked, coral with "Disabled" when not.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        If chk_EnvironmentLiveView.Checked Then
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Updates the check box's colour and caption to match its state.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If
        ' Passes this module's USI and module numbers and the new checked state to the main form.
        ' The main form can then change the back colour of the tool strip item that gives direct
        ' access to this module.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Asks for a Yes/No confirmation before setting the MFU real-time clock. No, or closing the
    ''' dialog, leaves the clock untouched.
    ''' </summary>
    Private Sub btn_SetMFUSystemClock_Click(sender As Object, e As EventArgs) Handles btn_SetMFURealTimeClock.Click
        Dim sText As String = "Would you like to set the MFU real-time clock?"
        Dim sDetails As String = ""
        Dim eImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
        Dim eButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNo
        ' With Yes/No buttons, Button2 is No, so pressing Enter straight away declines.
        Dim eDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Button2
        Dim sTitle As String = "Set MFU real time clock"
        Dim sFontName As String = "Microsoft Sans Serif"
        Dim iFontSize As Integer = 8
        If ShowMessage.ShowMessage.ShowMsg(sText, sDetails, eImage, eButtons, eDefaultButton, sTitle, sFontName, iFontSize) = DialogResult.Yes Then
            ' DateTime.Now is read when Yes is returned, not when the dialog opened. The MFU
            ' therefore gets the PC's local time at the moment of confirmation.
            mod_Functions_SetMFURealTimeClock(DateTime.Now)
        End If
    End Sub

End Class
End Namespace
