Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports ACU_Controls
Imports ShowMessage


Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "Implementing ISend Module Configuration"

    ''' <summary>
    ''' This always returns True, whatever the state of chk_AddConfigurationToParameters.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    Friend Overloads Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Write Module Name and Version to PSU parameter information
        ' This is used to compare programmed Firware with the targetted Versions.
        Dim sVersion As String = ""

        sVersion = "File Name:" & mod_Strings_CheckLenghtAndTrimString(System.IO.Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & vbCr
        sVersion = sVersion & "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & vbCr
        sVersion = sVersion & "Date:" & Format(Now, "dd.MM.yyyy") & vbCr
        sVersion = sVersion & "Time:" & Format(Now, "HH:mm:ss") & vbCr
        sVersion = sVersion & "PCA Version:7.9.8 / 04.09.2026" & vbCr
        ' This block goes out before Start_BuildChecksumOverAllWRParameterData, so the file name,
        ' PSU name, timestamp and tool version are sent ahead of the checksummed parameters. File
        ' and PSU names are limited to 50 characters.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sVersion))

        ' Start to build checksum over all WriteData
        Start_BuildChecksumOverAllWRParameterData()

        ' Bring Currentscale in the right order
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            ' The first byte marks polarity: "00" for unipolar, "80" otherwise. The next six hex
            ' digits hold Imax rounded by CLng, which rounds halves to even. For example, 600
            ' gives "00000258" when unipolar and "80000258" when bipolar.
            Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        Else
            ' Only the "Unipolar" item picks the "00" prefix. Any other selection, including no
            ' selection, sends "80".
            Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        End If

        ' Each quantity index is packed into one hex digit, with D first and A last, so A is the
        ' lowest nibble. For example, D=0, C=1, B=2, A=3 gives "0123". SelectedIndex is -1 when
        ' nothing is selected, which is why each value passes through
        ' mod_Functions_CheckSmallerZero.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) &
                                               mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) &
                                               mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) &
                                               mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1))

        ' Set value quantities use the same D-C-B-A nibble packing as the actual value quantities
        ' above.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) &
                                               mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) &
                                               mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) &
                                               mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1))

        ' Write USI High Speed Configuration
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        ' OUT2 is placed before OUT1, two hex digits each, so OUT1 ends up in the low byte. For
        ' example, OUT2=1 and OUT1=5 gives "0105".
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))


        ' !!! EXPLANATION FOR DCCT ADJUSTMENT WHICH NEEDS TO BE DONE -> PLEASE READ PLEASEEEEEEEEEEEEEEEEEEEEEEEEEE
        ' !!! Controller takes a value from 0 (not adjusted) - 3FFFFF. 
        ' !!! If you want to adjust DCT by factor 0.98220, you need to have value (1-0.98220*1048576)=1019006
        ' !!! where 1048576=100000 in hex.
        ' !!! If factor is 1.00015609 then you have to write value 1048576*(0.00015609)=164 =000000A4. It is not a typo -
        ' !!! "The actual value is slightly lower than the set value."

        ' ### CHANGED ON 7.2.2013 -> now DCCT Adjustment Factor is given by the user -> unadjusted calculated value must be corrected by this factor:
        'Actual value correction factor = VCS/Iset

        ' ### End of Change

        ' GEÄNDERT AM 27.08.08: JETZT Korrigierten Faktor verwenden (ursprünglich hier K4_Isoll/Vcs verwendet) --> er verwendet es in der Regelung gar nicht !!

        ' The correction factor for the actual values is written not by ACU but the MFU.  
        ' It must be 1.000 in case the actual value shall not be corrected.

        ' This factor is given as a hex value by the user.  So 1.0 equals to FFFFFF (=16777215 decadic)
        If UserControl_MFUPSUData.chk_CopyFactor.Checked Then
            ' Hier Faktor nicht kopieren --> sonst wird Ch1 Faktor verwendet
            Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8) & mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        Else
            ' This writes two 8-digit hex factors side by side. The first comes from the actual
            ' value B factor. The second is always DCCT10Volts / ImaxPositive, for example 10 /
            ' 600 = 0.016667, before conversion by CalculateDCCTCorrectionFactorForParameters.
            Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ActualValueBFactor.Text)), 8) & mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        End If

        '#############################
        ' Controller Conf parameters
        '#############################
        ' Attention: Because of the bug for Current rate setting (setting value >500A/s leads to a wrong Ramp command in the ACU), the
        ' jump from positive current to zero has to be split up into two addresses. -> "SendControllerConfTabParameters()" sends the
        ' configuration parameters for the ControllerConfig tab in one string for each controller. We give the parameters C1 MSBSelect,
        ' C2 MSBSelect and C1 low resolution range in real values instead of hex values as all other parameters
        Call SendControllerConfTabParameters()

        '##############################################################################################
        ' Scope Configuration
        '##############################################################################################
        Call SendInternalScopeParameters()

        '#############################################################################################
        ' Function Generator
        '#############################################################################################
        Call UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        '##############################################################################################
        ' This should be the LAST Parameter of "Write-". The build Checksum and Variable Length are 
        ' part of the "stop build Checksum" routine.
        Call StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' If PSU is field controlled
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked Then
            ' This is sent after StopAndWrite_BuildChecksumOverAllWRParameterData, so bit 2 of the
            ' peripheral config is set or cleared outside the checksummed block.
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If

        ' This is also sent after the checksum is closed, so the HW config verification is not
        ' part of the checksummed block.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification())

    End Sub

#End Region

#Region "Form_Load, Form_Shown, Form_Closing, Form_Changed/Get/Lost Focus, Form_Key Events, Peripheral devices"

    ''' <summary>
    ''' This forwards send requests raised by the user controls to the shared USB send buffer.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the form name as window caption
        Me.Text = Me.Name

        ' On loading form disable remote usage of MFU
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False

        ' Find out USI / Module number corresponding to this form
        If Me.Name.Contains("USI No.:") Then
            ' Exactly two characters after each marker are parsed. "USI No.:03" gives 3, and " 3"
            ' also works because Convert.ToInt32 accepts surrounding whitespace. A non-numeric
            ' pair throws.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' Error, no module number found in form name
            ShowMsg("Form name decoding failed. [MFU]", ShowMsgImage.Exclamation)
        End If

        ' Reset all controller set value text boxes on the tab pages.
        For Each ctlTabControl As Control In Me.Controls
            ' Only text boxes that sit directly on a TabPage of a top-level TabControl are reset.
            ' Text boxes inside panels, group boxes or user controls are not reached.
            If TypeOf ctlTabControl Is TabControl Then
                For Each ctlTabPage As Control In ctlTabControl.Controls
                    If TypeOf ctlTabPage Is TabPage Then
                        For Each ctlMFUReference As Control In ctlTabPage.Controls
                            If TypeOf ctlMFUReference Is TextBox Then
                                If InStr(ctlMFUReference.Name, "tbo_ControllerSetValue") Then
                                    ' Format uses the current culture, so this shows "0,00" where
                                    ' the decimal separator is a comma.
                                    ctlMFUReference.Text = Format(0, "0.00")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' This must run after the module position is decoded, because it copies
        ' strctModulePosition into the high-speed user control.
        Call USIHighSpeedConfiguration_Init()


        ' SET Module Position for uc_MFUintScope
        UserControl_MFUintScope.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUintScope.piParentModuleNr = strctModulePosition.iModuleNr

        ' SET Module Position for uc_intFunctionGenerator
        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUConfigurationDiagnosis.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUConfigurationDiagnosis.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFURemoteControl.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFURemoteControl.piParentModuleNr = strctModulePosition.iModuleNr

        'Change label of Slope limiter as it is relevent for both current control loops
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
        ' The C2 slope limiter and current-equal labels are shown here because this module has two
        ' current control loops.
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = True

        ' SET Module Position for uc_intFunctionGenerator and FSP name...
        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        ' The function generator writes its configuration under this FSP name.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr

        ' Initialize the DataLogger
        Call DataLogger_Init()

        Call mod_Functions_InitDACOffsetGainSettings(Me)

        Call ControllerConfig_ExpertModeCheck()

        Call ControllerConfiguration_InitControls()

        ' Switch off livemode
        chk_ControllerLiveView.Checked = False
        ' Setting Checked to False raises no change when it is already False, so the handler is
        ' called directly to set the colour and text in every case.
        chk_ControllerLiveView_CheckedChanged()
        chk_EnvironmentLiveView.Checked = False
        chk_EnvironmentLiveView_CheckedChanged()

        ' Init timer extension counter
        iTimerExtensionCounter = 0

        ' Add this form to the frm_Main module,s module configuration
        chk_AddConfigurationToParameters.Checked = True
        ' This is called directly for the same reason, so the button colour, text and main window
        ' tool strip item always match the checked state on load.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        'Enable the WritetoRAM and WriteToFlash button when user first loads the file from XPC7
        'otherwise these 2 buttons will always be disable since when SaveAs or loading a file from the textbox we will enable these 2 buttons
        frm_Main.btn_WriteToRAM.Enabled = True
        frm_Main.btn_WriteToFlash.Enabled = True
        frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True

        ' Handlers are attached last, once the form is initialised, and are detached only in
        ' RemoveHandlers when the form really closes.
        Call AddHandlers()

        ' Enable the Timer after loading the form
        Timer100ms.Enabled = True
    End Sub

    ''' <summary>
    ''' These subscribe to shared module events. They must be removed on a real close or the form
    ''' keeps receiving them.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        ' Add Handlers commmon to all Form
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        ' Remove Handlers commmon to all Form
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub FormShownForTheFirstTime() Handles Me.Shown


        UserControl_MFUintScope.uc_MFUintScope_Shown()
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()
        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()
        UserControl_MFULogbook.uc_Logbook_Shown()
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()

        ' This is set only after every user control has run its Shown routine.
        bFormCompletelyLoaded = True

    End Sub

    ''' <summary>
    ''' The form's Dispose, as the designer writes it: releases the components (Timer100ms among them), so the timer does
    ''' not tick on a disposed form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing is acted on. Other close reasons let the form close without calling
        ' RemoveHandlers.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                ' ACU application sends close command and exits.
            Case CloseReason.TaskManagerClosing
                ' Task manager sends close command and exits.
            Case CloseReason.UserClosing
                ' User wishes to close the application via the Clearbutton.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' maybe we should allow it only via the terminal in diagnostic mode.
                    e.Cancel = True
                    ' Cancelling the close keeps the form and its handlers alive. A user close
                    ' only minimizes unless FriendGlobal_bReallyCloseTheFormDontMinimizeIt was set
                    ' beforehand.
                    Me.WindowState = FormWindowState.Minimized

                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so the next close minimizes again
                ' unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                ' Windows acknowlegdes the Windows shutdown
        End Select
    End Sub

    ''' <summary>
    ''' This also runs when frmSetup raises its update event, attached in AddHandlers, so the
    ''' USI-to-system combo boxes are refilled in both cases.
    ''' </summary>
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TabControl.GotFocus, Me.Activated
        ' ADDED 20.12.2011
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)
    End Sub

    ''' <summary>
    ''' If no tab matches TabUSIHighSpeedConfiguraton, FirstOrDefault returns 0 and the first tab is
    ''' selected.
    ''' </summary>
    Private Sub USIHighSpeedConfiguration_Init()
        Dim lstTempList As New List(Of String)

        ' Selecting USIHighSpeedConfiguration Tab
        TabControl.SelectedIndex = (From x In Enumerable.Range(0, TabControl.TabPages.Count) _
        Where TabControl.TabPages(x).Name.Equals(TabUSIHighSpeedConfiguraton.Name)).FirstOrDefault()
        ' Initialize UserControl_MFUUSIHighSpeedConfiguration
        'Initializations of properties in order to tell the user control for which USI / Module configuration it is.
        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr
        ' Filling the Mux Input Configuration List with possible selections  
        lstTempList.Clear()
        lstTempList.Add("Commands (ON, OFF, RESET...)")
        lstTempList.Add("ERL Out & Commands")
        lstTempList.Add("Adder2 Out & Commands")
        lstTempList.Add("Controller 1 set value & Commands")
        lstTempList.Add("Controller 2 set value & Commands")
        lstTempList.Add("Load switching system & Commands")
        lstTempList.Add("Set value A & Commands")
        lstTempList.Add("Set value B & Commands")
        lstTempList.Add("ICM Highspeed Return Channel")
        lstTempList.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value [19..6] & Commands")
        lstTempList.Add("Slope limiter output [19..6] & Contr. 1 act. value [19..6] & Commands")
        lstTempList.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstTempList
        'Filling the Mux Input Configuratiom USIWordSelectorMux for MFU module with possible selections  
        lstTempList.Clear()
        lstTempList.Add("20 Bit Data")
        lstTempList.Add("Upper 14 Bit Data")
        lstTempList.Add("Lower 14 Bit Data")
        lstTempList.Add("CurrentComparatorDeviation")
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstTempList
        ' This fill runs only after both entry lists have been assigned.
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)

    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged() Handles chk_EnvironmentLiveView.CheckedChanged
        If chk_EnvironmentLiveView.Checked Then
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If
        ' The main window tool strip item for this USI and module mirrors the checked state.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SetMFURealTimeClock.Click
        ' No is the default button, so pressing Enter does not set the clock.
        If ShowMsg("Would you like to set the MFU real-time clock?", "", ShowMsgImage.Question, ShowMsgButtons.OK_No, ShowMsgDefaultButton.No_Is_Default, "Set MFU real time clock", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
            ' The device clock is set from the PC's local time at the moment of confirmation.
            Call mod_Functions_SetMFURealTimeClock(Now)
        End If
    End Sub

#End Region

End Class
End Namespace
